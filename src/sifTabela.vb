Imports System.Data.OleDb
''' <summary>
''' One small shared form for the code lists that only edit one table: the table's rows in a grid;
''' add, change, delete and save, with the change log. Each named form (sifSifranti.vb) says its
''' database, table, key and, where it shows part of a table, the column and value of that part.
''' </summary>
Public Class sifTabela
    Public SamoNovi As Boolean = False
    Protected baza As String
    Protected tabela As String
    Protected sifkljuc As String
    Protected siftekst As String
    Protected stolpec As String = ""
    Protected vrednost As Object = Nothing
    Dim dsTABELA As DataSet
    Dim DAtabela
    Dim TabelaUpdate As Boolean = False

    Protected Sub New(ByVal pbaza As String, ByVal ptabela As String, ByVal psifkljuc As String, ByVal psiftekst As String, ByVal naslov As String)
        InitializeComponent()
        baza = pbaza
        tabela = ptabela
        sifkljuc = psifkljuc
        siftekst = psiftekst
        Me.Text = naslov
    End Sub
    ''' <summary>Shows only the rows whose column holds the value; new rows get it too.</summary>
    Protected Sub New(ByVal pbaza As String, ByVal ptabela As String, ByVal psifkljuc As String, ByVal psiftekst As String, ByVal naslov As String, ByVal pstolpec As String, ByVal pvrednost As Object)
        Me.New(pbaza, ptabela, psifkljuc, psiftekst, naslov & " " & Fnc(pvrednost))
        stolpec = pstolpec
        vrednost = pvrednost
    End Sub

    ''' <summary>A toolbar button of a named form (e.g. the contents of the chosen group).</summary>
    Protected Sub DodajGumb(ByVal besedilo As String, ByVal klik As EventHandler)
        Dim gumb As New ToolStripButton(besedilo)
        AddHandler gumb.Click, klik
        TabelabindingNavigator.Items.Add(gumb)
    End Sub
    Protected Function Izbrana() As String
        If TABELABindingSource.Current Is Nothing Then Return ""
        Return Fnc(TABELABindingSource.Current(sifkljuc))
    End Function

    Protected Function cn() As Object
        Select Case baza
            Case "WIS" : Return ocnwis
            Case "PART" : Return ocnPART
            Case "GK" : Return ocngk
            Case Else : Return ocnod
        End Select
    End Function
    Protected Function cnlog() As Object
        Select Case baza
            Case "WIS" : Return ocnWISlog
            Case "PART" : Return ocnPARTlog
            Case "GK" : Return ocngklog
            Case Else : Return ocnODlog
        End Select
    End Function

    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vbmir.Citaj_TABformo(Me, DGtabela)
        odpriDS()
    End Sub
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Validate()
        ' A new row left without its key (e.g. "Novi partnerji" closed at once) is dropped.
        Dim drv As DataRowView = TryCast(TABELABindingSource.Current, DataRowView)
        If drv IsNot Nothing AndAlso drv.IsNew AndAlso IsnullE(drv(sifkljuc)) Then TABELABindingSource.CancelEdit()
        Try
            TABELABindingSource.EndEdit()
        Catch ex As ConstraintException
            MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
            e.Cancel = True
            Exit Sub
        End Try
        sqlupdate()
        vbmir.Shrani_TABformo(Me, DGtabela)
    End Sub

    Public Sub odpriDS()
        Dim SQL As String = "select * from " & tabela
        Try
            If SamoNovi Then
                dsTABELA = WNDATA.getdsSchema(cn, SQL, DAtabela, True, dsTABELA)
            Else
                dsTABELA = WNDATA.getds(cn, SQL, DAtabela, True, dsTABELA)
            End If
            SamoNovi = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            If stolpec <> "" Then
                TABELABindingSource.Filter = stolpec & "='" & Replace(Fnc(vrednost), "'", "''") & "'"
                dsTABELA.Tables(0).Columns(stolpec).DefaultValue = vrednost
            End If
            DGtabela.DataSource = TABELABindingSource
            daaddhanler(DAtabela)
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub
    Sub daaddhanler(ByVal da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdated
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdated
    End Sub
    Sub daaddhanler(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdated
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdated
    End Sub
    Private Sub oleOnRowUpdated(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then WNDATA.Pisi_DBlog(cnlog, tabela, args.StatementType, args.Row, True)
    End Sub
    Private Sub sqlOnRowUpdated(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then WNDATA.Pisi_DBlog(cnlog, tabela, args.StatementType, args.Row, True)
    End Sub

    Sub sqlupdate()
        If dsTABELA IsNot Nothing AndAlso dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA.Tables(0))
                TabelaUpdate = False
            Catch Ex As Exception
                MsgBox(Ex.Message)
            End Try
        End If
    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If dsTABELA IsNot Nothing AndAlso dsTABELA.HasChanges Then TabelaUpdate = True
    End Sub
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.RowValidated, DGtabela.Validated
        If TabelaUpdate Then sqlupdate()
    End Sub

    ''' <summary>
    ''' A value longer than its column, and a key that another row has (with the message given on
    ''' closing), are refused as they are typed: the table refuses them only as the row is ended, which
    ''' Mono's grid does outside any check (a key too long ended the program).
    ''' </summary>
    Private Sub DGtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim dolzina As Integer = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(e.ColumnIndex).DataPropertyName)
        If Fnc(e.FormattedValue).Length > dolzina Then
            MsgBox("Vnos je predolg (največja dolžina je " & dolzina & ")!", MsgBoxStyle.Exclamation, "Opozorilo")
            e.Cancel = True
            Exit Sub
        End If
        Dim kljuc() As DataColumn = dsTABELA.Tables(0).PrimaryKey
        If kljuc.Length <> 1 OrElse DGtabela.Columns(e.ColumnIndex).DataPropertyName <> kljuc(0).ColumnName OrElse IsnullE(e.FormattedValue) Then Exit Sub
        Dim trenutna As DataRowView = TryCast(TABELABindingSource.Current, DataRowView)
        If dsTABELA.Tables(0).Rows.Cast(Of DataRow).Any(Function(r) r.RowState <> DataRowState.Deleted AndAlso (trenutna Is Nothing OrElse r IsNot trenutna.Row) AndAlso String.Equals(Fnc(r(kljuc(0))), Trim(e.FormattedValue), StringComparison.CurrentCultureIgnoreCase)) Then
            MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
            e.Cancel = True
        End If
    End Sub

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        DodajVrstico(TABELABindingSource)
        DGtabela.Focus()
        If DGtabela.Rows.Count > TABELABindingSource.Position Then DGtabela.CurrentCell = DGtabela(0, TABELABindingSource.Position)
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        If TABELABindingSource.Current Is Nothing Then Exit Sub
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
            sqlupdate()
        End If
    End Sub
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        vbmir.dgPrint(DGtabela, Me.Text, False)
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        vbmir.TabelaVexcel(DGtabela)
    End Sub
    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        vbmir.TabelaVword(DGtabela, Me.Text)
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        If M_nivo <= "03" AndAlso Not IsNothing(cnlog) Then
            Dim strakt As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then strakt = Fnc(TABELABindingSource.Current(sifkljuc))
            Dim zgodovina As New sifzgodovinaTAB(baza, cnlog, tabela, sifkljuc, siftekst, Me.Text, strakt, "")
            zgodovina.Show()
        End If
    End Sub
End Class
