''' <summary>Data access through WNDATA on temporary copies of the built OD.MDB and OD_log.mdb.</summary>
Public Class WndataTests
    Inherits Baze

    ''' <summary>
    ''' Each test gets its own temporary copies of OD.MDB and OD_log.mdb, so rows written through
    ''' WNDATA.ocnod and WNDATA.ocnODlog do not carry over into the next test.
    ''' </summary>
    Public Sub New()
        MyBase.New(False, "OD.MDB", "OD_log.mdb")
    End Sub

    Private Sub VpisiVP(ByVal sifra As String, ByVal naziv As String, ByVal procent As Decimal)
        ' INSERTDR takes the column names and the values as two parallel arrays, so the n-th value
        ' goes into the n-th column and the two arrays must keep the same order.
        WNDATA.INSERTDR(WNDATA.ocnod, "vp", New String() {"sifra", "naziv", "procent"}, New Object() {sifra, naziv, procent})
    End Sub

    <Fact>
    Public Sub NajdivVP_finds_the_pay_type_INSERTDR_wrote()
        VpisiVP("R01", "Redno delo", 100)
        Dim rst As DataRow = Nothing
        Assert.True(OD.NajdivVP(rst, "R01"))
        Assert.Equal("Redno delo", rst("naziv"))
        ' After a miss, NajdivVP resets the row to Nothing. The "R01" row found just before is
        ' therefore not left behind for a caller that ignores the Boolean.
        Assert.False(OD.NajdivVP(rst, "R99"))
        Assert.Null(rst)
    End Sub

    <Fact>
    Public Sub Najdiv_fills_column_0_for_one_column_and_columns_1_to_n_for_more()
        VpisiVP("R01", "Redno delo", 100)
        Dim v1 As Object = Nothing, v2 As Object = Nothing
        Assert.True(WNDATA.Najdiv(WNDATA.ocnod, "select naziv from vp where sifra='R01'", v1))
        Assert.Equal("Redno delo", v1)
        ' As OBRACUNI.StariDavek reads olajsave: the first column is the key, the outputs get the others.
        Assert.True(WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,naziv,procent from vp where sifra=@sifra", "R01"), v1, v2))
        Assert.Equal("Redno delo", v1)
        Assert.Equal(100D, CDec(v2))
        ' As OBRACUNI.PretmesJU: the parameters beside the text, the output after them.
        Dim sql As String = "select procent from vp where sifra=@sifra"
        Dim procent As Decimal
        ' In this overload the SQL text and the parameters built by Sqlpar for it are passed side
        ' by side, and the typed Decimal output comes after them.
        Assert.True(WNDATA.Najdiv(WNDATA.ocnod, sql, WNDATA.Sqlpar(sql, "R01"), procent))
        Assert.Equal(100D, procent)
        ' No row: False, and the outputs keep their values.
        Assert.False(WNDATA.Najdiv(WNDATA.ocnod, "select sifra,naziv from vp where sifra='R99'", v1))
        Assert.Equal("Redno delo", v1)
    End Sub

    <Fact>
    Public Sub INSERTDR_returns_the_new_key_and_updateDR_writes_by_it()
        ' As Akazalo writes and closes the user's log entry.
        Dim kljuc1, kljuc2 As Integer
        WNDATA.INSERTDR(WNDATA.ocnod, "ulog", New String() {"uporabnik", "datum_vstopa"}, New Object() {"ana", Now}, , kljuc1)
        WNDATA.INSERTDR(WNDATA.ocnod, "ulog", New String() {"uporabnik", "datum_vstopa"}, New Object() {"bor", Now}, , kljuc2)
        ' The two keys are consecutive because nothing else is inserted into ulog between the two
        ' calls. Each INSERTDR returns the autonumber it created through its last ByRef argument.
        Assert.Equal(kljuc1 + 1, kljuc2)
        ' The condition is passed as raw SQL text, including the "where" keyword.
        WNDATA.updateDR(WNDATA.ocnod, "ulog", New String() {"odprta_baza"}, New Object() {"OD"}, "where kljuc=" & kljuc2)
        Dim kdo As Object = Nothing
        Assert.True(WNDATA.Najdiv(WNDATA.ocnod, "select uporabnik from ulog where odprta_baza='OD'", kdo))
        Assert.Equal("bor", kdo)
    End Sub

    <Fact>
    Public Sub updateDR_with_a_row_writes_it_as_its_state_says()
        VpisiVP("R01", "Redno delo", 100)
        VpisiVP("R02", "Nadure", 130)
        Dim dt As DataTable = WNDATA.getdt(WNDATA.ocnod, "select * from vp order by sifra")
        ' Modified: only the changed columns are written.
        dt.Rows(0)("procent") = 105
        ' Only procent was changed in the row, and only the changed columns are written. The
        ' condition selects which stored row receives them.
        WNDATA.updateDR(WNDATA.ocnod, "vp", dt.Rows(0), "where sifra='R01'")
        ' Added: inserted.
        Dim nova As DataRow = dt.NewRow
        nova("sifra") = "R03"
        nova("naziv") = "Nočno delo"
        dt.Rows.Add(nova)
        ' An added row is inserted, so the condition is empty.
        WNDATA.updateDR(WNDATA.ocnod, "vp", nova, "")
        ' Deleted: deleted by the condition.
        dt.Rows(1).Delete()
        ' The table is ordered by sifra, so Rows(1) is R02. Its deleted state makes updateDR
        ' delete by the condition given.
        WNDATA.updateDR(WNDATA.ocnod, "vp", dt.Rows(1), "where sifra='R02'")
        ' Values given as a String() are SQL expressions (sifdopust carries leave over this way).
        WNDATA.updateDR(WNDATA.ocnod, "vp", New String() {"tock"}, New String() {"procent + 1.5"}, "where sifra='R01'")
        Dim ostane As DataTable = WNDATA.getdt(WNDATA.ocnod, "select sifra, procent, tock from vp order by sifra")
        ' R02 has been deleted and R03 added, so only these two codes remain.
        Assert.Equal({"R01", "R03"}, ostane.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("sifra"))).ToArray)
        Assert.Equal(105D, CDec(ostane.Rows(0)("procent")))
        Assert.Equal(106.5D, CDec(ostane.Rows(0)("tock")))
    End Sub

    <Fact>
    Public Sub getds_adapter_writes_a_change_and_its_log_row()
        VpisiVP("R01", "Redno delo", 100)
        vbmir.m_userlog = "ana"
        Dim da As Object = Nothing
        Dim ds As DataSet = WNDATA.getds(WNDATA.ocnod, "select * from vp", da, True)
        ' As the code-list forms log their updates (Sifvp.oleOnRowUpdatedVP).
        Dim ev As Reflection.EventInfo = da.GetType.GetEvent("RowUpdated")
        ' da comes back typed as Object, so the handler is attached by reflection. NaRowUpdated is
        ' looked up by name and must therefore stay Public.
        ev.AddEventHandler(da, [Delegate].CreateDelegate(ev.EventHandlerType, Me, [GetType].GetMethod("NaRowUpdated")))
        ds.Tables(0).Rows(0)("naziv") = "Redno delo v izmeni"
        ds.Tables(0).Rows.Add("R02", "Nadure")
        ' This is a late-bound call on the adapter. It writes the modified R01 row and inserts R02
        ' in one Update.
        da.Update(ds)
        Assert.Equal(2, WNDATA.getdt(WNDATA.ocnod, "select * from vp where naziv in ('Redno delo v izmeni','Nadure')").Rows.Count)
        Dim log As DataTable = WNDATA.getdt(WNDATA.ocnODlog, "select * from dblog")
        ' There is only one log row: the update of R01 is logged, while NaRowUpdated skips the
        ' insert of R02.
        Assert.Equal(1, log.Rows.Count)
        Assert.Equal("VP", log.Rows(0)("tabela"))
        Assert.Equal("Update", log.Rows(0)("dogodek"))
        Assert.Equal("ana", log.Rows(0)("uporabnik"))
        Dim vsebina As XElement = XElement.Parse(log.Rows(0)("vsebina"))
        ' The log content holds the row as it was before the change ("Redno delo", not the new
        ' name). A column with no value, such as tip, gets no element.
        Assert.Equal("Redno delo", vsebina.Element("naziv").Value)
        Assert.Null(vsebina.Element("tip"))
    End Sub

    Public Sub NaRowUpdated(ByVal sender As Object, ByVal e As Common.RowUpdatedEventArgs)
        ' Only updates and deletes are logged; inserted rows raise no log entry.
        If e.StatementType <> StatementType.Insert Then WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "VP", e.StatementType, e.Row, True)
    End Sub

    <Fact>
    Public Sub daaddhanlerwod_puts_the_new_autonumber_key_into_the_row()
        ' As Vkadri adds a workplace of the employee (deldelmesto).
        Dim da As Object = Nothing
        Dim ds As DataSet = WNDATA.getds(WNDATA.ocnod, "select * from prometvp", da, True)
        ' The handler is attached before Update, so the key the database assigns to an inserted
        ' row is written back into that DataRow.
        WNDATA.daaddhanlerwod(da)
        ' This row is inserted outside the adapter first, so the test compares r's key with the
        ' key actually stored for delavec 002.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec"}, New Object() {"001"})
        Dim r As DataRow = ds.Tables(0).NewRow
        r("delavec") = "002"
        ds.Tables(0).Rows.Add(r)
        da.Update(ds)
        Dim kljuc As Object = Nothing
        WNDATA.Najdiv(WNDATA.ocnod, "select kljuc from prometvp where delavec='002'", kljuc)
        Assert.Equal(CInt(kljuc), CInt(r("kljuc")))
    End Sub

    <Fact>
    Public Sub sqlDatevalue_writes_the_date_in_the_dialect_of_the_connection()
        Dim d As New Date(2024, 5, 31, 13, 45, 0)
        ' For the Jet connection the date is written as #MM/dd/yyyy# and the time of day (13:45)
        ' is dropped.
        Assert.Equal("#05/31/2024#", WNDATA.sqlDatevalue(WNDATA.ocnod, d))
        ' For a SqlClient connection the same date becomes 'yyyyMMdd'. The dialect follows the
        ' connection type; this connection is never opened.
        Assert.Equal("'20240531'", WNDATA.sqlDatevalue(New SqlClient.SqlConnection("Data Source=srv;Initial Catalog=PLACE"), d))
    End Sub
End Class
