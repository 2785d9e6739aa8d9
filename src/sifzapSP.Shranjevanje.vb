Partial Public Class sifzapSP
    Inherits System.Windows.Forms.Form

    Dim dsTABELA As DataSet
    Dim DAtabela

    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dsTABELA = WNDATA.getds(ocnod, "select * from zasebniki order by oznaka", DAtabela, True, dsTABELA, "select * from zasebniki")
        TABELABindingSource.DataSource = dsTABELA.Tables(0)
        For Each c As Control In New Control() {oznaka, priimek, osebnoime, ime, Ulica, Kraj, davcna, davcnazavezanec, razmerje, placnikjefirma,
                                                tek_racun, bivalisce_ulica, bivalisce_kraj, potzatkdis, prenesivirman, kontoB1, kontoD1, kontoB2, kontoD2}
            Bind(c, TABELABindingSource, c.Name)
        Next
        Bind(iz_imedat, TABELABindingSource, "potzagk")
        Bind(Temelj, TABELABindingSource, "temeljnica")
        AddHandler TabelabindingNavigator.AddNewItem.Click, Sub() TABELABindingSource.Position = TABELABindingSource.Count - 1 ' Mono leaves the position on the row it was on
        If TypeOf DAtabela Is SqlClient.SqlDataAdapter Then
            AddHandler CType(DAtabela, SqlClient.SqlDataAdapter).RowUpdated, Sub(s, a) Pisi_log(a)
        Else
            AddHandler CType(DAtabela, OleDb.OleDbDataAdapter).RowUpdated, Sub(s, a) Pisi_log(a)
        End If
        Prikazi_obracune()
    End Sub

    Private Sub Pisi_log(ByVal args As Object)
        If args.StatementType <> StatementType.Insert Then Pisi_DBlog(ocnODlog, "zasebniki", args.StatementType, args.Row, True)
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TABELABindingSource.EndEdit()
        sqlupdate()
    End Sub

    ''' <summary>Saves the pending edits of the proprietors.</summary>
    Sub sqlupdate()
        If Not IsNothing(dsTABELA) AndAlso dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA)
            Catch exq As Exception
                MsgBox(exq.Message)
            End Try
        End If
    End Sub

    Private Sub Preklici_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preklici.Click
        TABELABindingSource.CancelEdit()
        dsTABELA.RejectChanges()
    End Sub

    ''' <summary>
    ''' The saved calculations (zasprometsp) of the proprietor shown, newest first, and his saved hours
    ''' of the date; on his code's change (Mono's PositionChanged comes before the fields show the row).
    ''' </summary>
    Private Sub Prikazi_obracune() Handles oznaka.TextChanged
        DGobracuni.DataSource = getdt(ocnod, Sqlpar("select * from zasprometsp where zasebnik=@zasebnik order by datumo desc", oznaka.Text))
        Datum_Validated(Datum, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Saves the proprietor and, with a date, the hours and contributions for that date (zasprometsp):
    ''' z01..z06 = the base (ZASkonst 01) times the rate (procent) of ZASprisp 01..06, in proportion to
    ''' the hours entered against the month's hours (ZASkonst 02) when both are set. A posted batch
    ''' (temeljnica) of that date stays marked.
    ''' </summary>
    Private Sub Shrani_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Shrani.Click
        If IsNothing(TABELABindingSource.Current) Then Exit Sub
        TABELABindingSource.EndEdit()
        sqlupdate()
        If Not IsDate(Datum.Value) OrElse oznaka.Text <= " " Then Exit Sub
        Dim osnova As Object = 0, urmes As Object = 0, temeljnica As Object = Nothing
        Najdiv(ocnod, "select vrednost from zaskonst where sifra='01'", osnova)
        Najdiv(ocnod, "select vrednost from zaskonst where sifra='02'", urmes)
        Dim delez As Decimal = 1
        If Fn(urmes) > 0 AndAlso mur.Value > 0 Then delez = mur.Value / Fn(urmes)
        Dim stolpci As New List(Of String)({"zasebnik", "datumo", "datumizpl", "ur", "urB", "urR", "urO", "urI", "temeljnica"})
        Dim pogoj As String = " from zasprometsp where zasebnik=@zasebnik and datumo=@datumo"
        Najdiv(ocnod, Sqlpar("select temeljnica" & pogoj, oznaka.Text, Datum.Value), temeljnica)
        Dim vrednosti As New List(Of Object)({oznaka.Text, Datum.Value, If(IsDate(Datumizpl.Value), Datumizpl.Value, DBNull.Value),
                                              mur.Value, murB.Value, murR.Value, MurO.Value, MurI.Value, If(temeljnica, DBNull.Value)})
        For Each p As DataRow In getdt(ocnod, "select sifra, procent from zasprisp where sifra in ('01','02','03','04','05','06')").Rows
            stolpci.Add("z" & p("sifra"))
            vrednosti.Add(Math.Round(Fn(osnova) * Fn(p("procent")) / 100 * delez, 2))
        Next
        CNexecute(ocnod, Sqlpar("delete" & pogoj, oznaka.Text, Datum.Value))
        INSERTDR(ocnod, "zasprometsp", stolpci.ToArray, vrednosti.ToArray)
        Prikazi_obracune()
    End Sub

    ''' <summary>
    ''' Payment orders of the saved contributions for the date (shrani_virman): one per payee account
    ''' and reference (ZASprisp rows with the same ziro and sklic, e.g. 01+02, go on one order), in the
    ''' proprietor's own ledger when prenesivirman is set. Earlier orders of that date are replaced.
    ''' </summary>
    Private Sub Pripravinaloge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pripravinaloge.Click
        Dim rs As DataRowView = TABELABindingSource.Current
        Dim obracun As DataRow = Nothing
        If IsNothing(rs) OrElse Not IsDate(Datum.Value) OrElse
            Not NajdivDR(ocnod, Sqlpar("select * from zasprometsp where zasebnik=@zasebnik and datumo=@datumo", rs("oznaka"), Datum.Value), obracun) Then
            MsgBox("Obračun še ni narejen!", MsgBoxStyle.OkOnly, "Nepopolni podatki")
            Exit Sub
        End If
        If Fnb(rs("prenesivirman")) Then
            If Not Odprivirmane() Then Exit Sub
        Else
            ocnvir = ocngk
        End If
        CNexecute(ocnvir, Sqlpar("delete from virmani where zasebnik=@zasebnik and datumobracuna=@datumobracuna", rs("oznaka"), Datum.Value))
        Dim skupine As New List(Of DataRow), zneski As New List(Of Decimal)
        For Each p As DataRow In getdt(ocnod, "select * from zasprisp where sifra in ('01','02','03','04','05','06') order by sifra").Rows
            If skupine.Count = 0 OrElse Fnc(p("ziro")) <> Fnc(skupine.Last()("ziro")) OrElse Fnc(p("sklic")) <> Fnc(skupine.Last()("sklic")) Then
                skupine.Add(p)
                zneski.Add(0)
            End If
            zneski(zneski.Count - 1) += Fn(obracun("z" & p("sifra")))
        Next
        For i As Integer = 0 To skupine.Count - 1
            If zneski(i) <> 0 Then shrani_virman(zneski(i), rs, skupine(i))
        Next
        MsgBox("Nalogi so pripravljeni.", MsgBoxStyle.Information, "Nalogi")
    End Sub

    Private Sub ToolStripButtonPrispevki_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonPrispevki.Click
        ShowForm(sifSPprisp, False, FormWindowState.Normal)
    End Sub

End Class
