' A form for browsing and editing prometn rows in the DGtabela grid, filtering them, and printing
' or exporting REK reports built from them. Pisigumb and TabelaZapisanje switch the grid between
' read-only and edit mode. Row and cell validation checks the employee and payment code before a
' row is accepted, and the Updating handler stamps user and time. The SQL adapter's RowUpdated
' handler writes the new identity into kljuc after an insert and logs every other statement type.
' ParWhere turns the filter controls into a WHERE clause for the report handlers and for
' sestaviRSREKn, which reads the individualni and m_datump fields that Izpis_rek sets just before
' calling it.
Partial Public Class sifprometn
    Inherits System.Windows.Forms.Form

    Private m_datump As Object

    Public Sub daaddhanlerodtegdel(ByVal da As SqlClient.SqlDataAdapter)
        ' Removing the handler before adding it leaves exactly one subscription when this is
        ' called again with the same adapter, so each insert reads its identity once and each
        ' change is logged once.
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedodtegdel
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedodtegdel
    End Sub
    Private Sub oleOnRowUpdatedodtegdel(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)

        ' Only inserts read back a key; every other statement type, updates and deletes included,
        ' goes to Pisi_DBlog instead.
        If args.StatementType = StatementType.Insert Then

            Dim id As Integer = 0
            ' SELECT @@IDENTITY on the adapter's connection returns the last identity value
            ' produced on that connection, so it must run inside RowUpdated, before anything else
            ' inserts through ocnod.
            Dim idcmd As New OleDb.OleDbCommand("SELECT @@IDENTITY", ocnod)
            id = idcmd.ExecuteScalar()
            ' Writing the key into the DataRow lets the grid show the database key without
            ' reloading the table.
            args.Row("kljuc") = id

        Else
            Pisi_DBlog(ocnODlog, "prometn", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub sqlOnRowUpdatedodtegdel(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim id As Integer = 0

            ' Same identity read as in the OleDb handler, with ocnod cast to a SqlConnection for
            ' the SqlCommand.
            Dim idcmd As New SqlClient.SqlCommand("SELECT @@IDENTITY", CType(ocnod, SqlClient.SqlConnection))
            id = idcmd.ExecuteScalar()
            ' The kljuc column may be read-only in the DataTable, and assigning it would then
            ' throw, so it is unlocked first and left writable.
            If args.Row.Table.Columns("kljuc").ReadOnly = True Then
                args.Row.Table.Columns("kljuc").ReadOnly = False
            End If
            args.Row("kljuc") = id
        Else
            Pisi_DBlog(ocnODlog, "prometn", args.StatementType, args.Row, True)
        End If
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click

    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click

    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click

    End Sub

    Private Sub Pisigumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Returns to read-only mode: grid editing, adding and deleting are off, and Citajgumb is
        ' shown so the user can switch back.
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Citajgumb.Click, ToolStripVnos.Click
        TabelaZapisanje()
    End Sub

    ''' <summary>
    ''' Edit mode allows new rows in the grid, but deleting through the grid itself stays disabled
    ''' even here; only the DeleteItem button is enabled.
    ''' </summary>
    Public Sub TabelaZapisanje()
        DGtabela.ReadOnly = False
        DGtabela.AllowUserToAddRows = True
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True

    End Sub
    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click

    End Sub
    Public Sub novi() Handles ToolNovvnos.Click
        ' Edit mode comes first so the grid accepts the new record that NoviZapis(True) starts.
        TabelaZapisanje()
        DGtabela.NoviZapis(True)
    End Sub
    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        If e.ColumnIndex >= 0 Then
            Dim cn As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        End If

    End Sub

    Private Sub DGtabela_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim vsiprazni As Boolean = True
        Dim rr As Integer
        ' A row counts as complete only when both cell 0 (employee) and cell 2 hold values.
        ' Otherwise cells 1 through Count-2 are scanned, skipping the first and last columns and
        ' ignoring Boolean values, to see whether anything was entered.
        If IsDBNull(Me.DGtabela.Rows(e.RowIndex).Cells(0).Value) Or IsDBNull(Me.DGtabela.Rows(e.RowIndex).Cells(2).Value) Then
            For rr = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(rr).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(rr).Value.GetType().Name <> "Boolean" Then

                        vsiprazni = False
                        Exit For
                    End If
                End If
            Next
            ' Cancel the user's Enter or Tab keystroke.
            If vsiprazni = False Then
                ' Something was entered, so the row cannot be left: e.g. cell 0 empty and cell 1
                ' holding 12.5 gives vsiprazni False, and the error goes on the employee. When
                ' both keys are missing, only the employee error is shown.
                e.Cancel = True
                If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
                    DGtabela.Rows(e.RowIndex).ErrorText = "Zaposleni je obvezen podatek!"

                    MsgBox("Šifra zaposlenega ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")

                ElseIf IsDBNull(DGtabela.Rows(e.RowIndex).Cells(2).Value) Then
                    DGtabela.Rows(e.RowIndex).ErrorText = "Vrsta odtegljaja je obvezen podatek!"
                    MsgBox("Vrsta izplačila ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")

                End If
            Else
                ' Nothing but checkboxes was filled, so the pending edit is dropped through the
                ' binding source instead of blocking the user. This includes a row where only cell
                ' 0 was typed, since the scan starts at column 1. DoEvents then processes queued
                ' window messages.
                DGtabela.BS.CancelEdit()
                Application.DoEvents()
            End If
        Else
            ' Both key cells are filled, so any earlier error text on the row is cleared.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If

    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded


    End Sub

    Private Sub Dgtabela_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)

        Dim ctl As Control
        Dim cn As String

        ' During CellValidating the new value is not yet committed, so the check reads the editing
        ' control's text, and only while the cell is in edit mode.
        If cell.IsInEditMode Then
            ctl = DGtabela.EditingControl
            cn = DGtabela.Columns(e.ColumnIndex).Name.ToLower()
            If cn = "dgcoldelavec" Then

                ' Single quotes are doubled so that a code containing an apostrophe still forms a
                ' valid SQL literal. A False result cancels validation and keeps the user in the
                ' cell.
                If Not WNDATA.Najdiv(ocnod, "select oznaka from sifzaposleni where oznaka='" & Replace(ctl.Text, "'", "''") & "' ") Then

                    MsgBox("Zaposleni ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True

                End If
            ElseIf cn = "dgcolsifra" Then
                If Not WNDATA.Najdiv(ocnod, "select sifra from dodatki where sifra='" & Replace(ctl.Text, "'", "''") & "' ") Then

                    MsgBox("Šifra izplačila ne obstaja v šifrantu dodatkov!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True

                End If

            End If
        End If
    End Sub

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing

        ' The grid reuses its TextBox editor across columns, so the casing is set on every
        ' showing: upper case for column 0 and back to normal for the others.
        Dim validationControl As TextBox = TryCast(e.Control, TextBox)
        If validationControl IsNot Nothing Then
            If Me.DGtabela.CurrentCell.ColumnIndex = 0 Then
                validationControl.CharacterCasing = CharacterCasing.Upper
            Else
                validationControl.CharacterCasing = CharacterCasing.Normal

            End If
        End If

    End Sub

    Private Sub DGOsnova_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGOsnova.Validated, DGzap.Validated
        ' Leaving either code filter reloads the data through odpriDS.
        Call odpriDS()
    End Sub

    Private Sub Buttonodteg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonodteg.Click
        ' Any previous sifdodatki window is disposed first, so only one instance is open at a
        ' time.
        If Not Frmodt Is Nothing Then Frmodt.Dispose()
        Frmodt = New sifdodatki
        Frmodt.Show()
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' M_nivo is compared as a string, so the two-digit form matters: "01" to "03" pass, while
        ' "3" sorts above "03" and fails.
        If M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then
                Dim imedelavca As String = ""
                If Not IsNothing(DGtabela.BS.Current) Then
                    ' The history window is opened for the DELAVEC of the current row, or with an
                    ' empty name when there is no current row.
                    imedelavca = Fnc(DGtabela.BS.Current("DELAVEC"))
                End If
                Dim gz As New sifzgodovinaTAB("OD", ocnODlog, "prometn", "delavec", "", "Neobdavčena izplačila ", imedelavca, "")
                gz.Show()
            End If
        End If
    End Sub

    Private Sub ucDatumnod_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdatumido.Validated, UCdatumiod.Validated, UCDatumndo.Validated, ucDatumnod.Validated

        ' Changing any of the four date filters reloads the data.
        Call odpriDS()
    End Sub

    Private Sub DGtabela_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellContentClick

    End Sub

    Private Sub DGtabela_Updating(ByVal Jenovi As Boolean) Handles DGtabela.Updating
        ' The user and time are set on the current row, and EndEdit commits them into the
        ' DataTable so they are saved with the row's change.
        DGtabela.BS.Current("uporabnik") = m_userlog
        DGtabela.BS.Current("datum_spremembe") = Now()
        DGtabela.BS.EndEdit()

    End Sub
    ''' <summary>
    ''' Each filled control adds one condition through SqlWHEREand. Mid from position 7 then drops
    ''' the first six characters of the combined text, so the result can follow a caller's own
    ''' "where".
    ''' </summary>
    Public Function ParWhere() As String
        Dim imafilter As String = ""
        ' Comparing with " " treats empty text, or text starting with a space or a control
        ' character, as no filter.
        If DGOsnova.Text > " " Then
            imafilter = SqlWHEREand(imafilter, " prometn.sifra='" & Replace(DGOsnova.Text, "'", "''") & "' ")
        End If
        If DGzap.Text > " " Then
            imafilter = SqlWHEREand(imafilter, " prometn.delavec='" & Replace(DGzap.Text, "'", "''") & "' ")
        End If

        If IsDate(ucDatumnod.Value) Then
            imafilter = SqlWHEREand(imafilter, " prometn.datumn>=" & sqlDatevalue(ocnod, ucDatumnod.Value))
        End If
        If IsDate(UCDatumndo.Value) Then
            ' Upper bounds are exclusive and moved one day later, so a value at any time on the
            ' end day still passes "< next day".
            imafilter = SqlWHEREand(imafilter, " prometn.datumn<" & sqlDatevalue(ocnod, DateAdd(DateInterval.Day, 1, CDate(UCDatumndo.Value))))
        End If
        If IsDate(UCdatumiod.Value) Then
            imafilter = SqlWHEREand(imafilter, " prometn.datumi>=" & sqlDatevalue(ocnod, UCdatumiod.Value))
        End If
        If IsDate(UCdatumido.Value) Then
            imafilter = SqlWHEREand(imafilter, " prometn.datumi<" & sqlDatevalue(ocnod, DateAdd(DateInterval.Day, 1, CDate(UCdatumido.Value))))
        End If
        If imafilter > " " Then imafilter = Mid(imafilter, 7)
        Return imafilter

    End Function
    Private Sub Izpisiobraun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Izpisiobraun.Click
        ' At least one of the two payment dates is required for this report.
        If IsNothing(UCdatumiod.Value) AndAlso IsNothing(UCdatumido.Value) Then
            MsgBox("Datum izplačila ni definiran!", MsgBoxStyle.Exclamation, "Opozorilo")
            UCdatumiod.Focus()
            Exit Sub
        End If
        Dim imafilter As String = ParWhere()

        Dim tmpar(10) As Object
        tmpar(1) = "& " & imafilter
        ' The period label is "from - to", or the single date when both ends are equal.
        If UCdatumiod.Value <> UCdatumido.Value Then
            tmpar(3) = UCdatumiod.Text & " - " & UCdatumido.Text
        Else
            tmpar(3) = UCdatumido.Text
        End If
        Dim sif As New Frmotisk
        sif.Par = tmpar
        sif.Vsaknasvojostran = True
        sif.sqlpar.Clear()

        sif.Imeizpisa = "POR_DRUGAIZPL"
        ShowForm(sif, True, FormWindowState.Normal)

    End Sub
    Private Sub IzpisiREK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IzpisiREK.Click
        Izpis_rek(1)
    End Sub
    Private Sub IzpisiIrek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IzpisiIrek.Click
        Izpis_rek(2)
    End Sub
    Private Sub PripraviXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PripraviXML.Click
        Izpis_rek(3)
    End Sub

    ''' <summary>
    ''' Tipizpisa 1 prints POR_REK1 with company totals, 2 prints POR_rek1ana per recipient, and 3
    ''' sends per-recipient rows to the XML_iREK1 export. Each type needs DatumREK and both payment
    ''' dates, and also Datump when Vkljucidodatke is checked.
    ''' </summary>
    Public Sub Izpis_rek(ByVal Tipizpisa As Integer)

        Dim imavn As String = ""
        Dim komentar As String = ""

        Dim rs0 As DataView
        Dim row As DataRow = Nothing

        If IsNothing(DatumREK.Value) Then

            MsgBox("Vnesi datum REK obrazca!", MsgBoxStyle.Information, "Opozorilo!")
            Exit Sub
        End If
        If IsNothing(UCdatumiod.Value) Or IsNothing(UCdatumido.Value) Then

            MsgBox("Izberi obdobje izplačila!", MsgBoxStyle.Information, "Opozorilo!")
            Exit Sub
        End If
        ' The month and year of the label come from the end of the payment period.
        Dim datumizday = UCdatumido.Value
        If Vkljucidodatke.Checked And IsNothing(Datump.Value) Then
            MsgBox("Vnesi datum (obračuna) plače!", MsgBoxStyle.Information, "Opozorilo!")
            Exit Sub
        End If
        m_datump = Datump.Value
        Dim tmpar(12) As Object

        tmpar(0) = " "
        tmpar(8) = "1"
        tmpar(10) = ""
        tmpar(12) = ""
        tmpar(6) = " "
        Select Case Month(datumizday)

            Case 1
                tmpar(6) = "JANUAR"
            Case 2
                tmpar(6) = "FEBRUAR"
            Case 3
                tmpar(6) = "MAREC"
            Case 4
                tmpar(6) = "APRIL"
            Case 5
                tmpar(6) = "MAJ"
            Case 6
                tmpar(6) = "JUNIJ"
            Case 7
                tmpar(6) = "JULIJ"
            Case 8
                tmpar(6) = "AVGUST"
            Case 9
                tmpar(6) = "SEPTEMBER"
            Case 10
                tmpar(6) = "OKTOBER"
            Case 11
                tmpar(6) = "NOVEMBER"
            Case 12
                tmpar(6) = "DECEMBER"
        End Select
        ' Str puts a leading space before a positive year, so the label carries two spaces between
        ' month name and year.
        tmpar(6) = tmpar(6) & " " & Str(Year(datumizday))
        If Tipizpisa = 3 Then
            ' The XML export keeps only the year.
            tmpar(6) = " " & Str(Year(datumizday))
        End If
        par6 = tmpar(6)

        If Tipizpisa = 1 Then

            imavn = "POR_REK1"
            ' individualni is read by sestaviRSREKn, so it must be set before the call below.
            individualni = False
        ElseIf Tipizpisa = 2 Then
            imavn = "POR_rek1ana"
            individualni = True
        Else

            individualni = True
        End If

        SetHourglass()
        rs0 = New DataView
        ' The first row returned through row is not used here.
        rs0.Table = sestaviRSREKn(row)
        Setnormal()
        If Tipizpisa = 1 Or Tipizpisa = 2 Then
            Dim sif As New Frmotisk
            sif.Par = tmpar
            sif.Rs0 = rs0
            sif.Vsaknasvojostran = True
            sif.sqlpar.Clear()
            sif.Imeizpisa = imavn ' REK
            ShowForm(sif, True, FormWindowState.Normal)
        Else
            Dim imadf As String = " "
            ' imadf starts as " ", so if the lookup leaves it unchanged the check below still
            ' stops the export.
            Najdiv(ocnwis, "select davcna from maticni", imadf)
            If imadf <= " " Then
                MsgBox("Davčna številka podjetja ni vnešena.Vnesi jo v podatke o podjetju!", MsgBoxStyle.Information, "Napaka!")
                Exit Sub
            End If
            Dim sifxml As New frmOXML
            sifxml.Par = tmpar
            sifxml.Rs0 = rs0
            sifxml.Imeizpisa = "XML_iREK1"
            sifxml.Show()
        End If
    End Sub

    ''' <summary>
    ''' REK rows of the payments in the filter (ParWhere) and, with Vkljucidodatke, of the allowances of
    ''' the payroll dated m_datump (prometd): the amounts by REK field (dodatki.boznaka, B04..B017), per
    ''' recipient when individualni, else for the company. These payments carry no tax or contributions,
    ''' so the REK holds amounts only (* 1.0: a sum of whole amounts stays a real number in every
    ''' database). row receives the first row (Nothing when there are none).
    ''' </summary>
    Public Function sestaviRSREKn(ByRef row As DataRow) As DataTable
        Dim vir As String = "select delavec, sifra, vrednost from prometn where " & ParWhere()
        ' UNION ALL keeps identical prometd rows instead of merging them, so equal amounts are all
        ' summed.
        If Vkljucidodatke.Checked Then vir &= " union all select delavec, sifra, vrednost from prometd where datumo=@datumo"
        Dim skupina As String = "dodatki.boznaka"
        Dim stolpci As String = ""
        If individualni Then
            ' Grouping per employee as well as per field gives one row per recipient and REK
            ' field. The max() wrappers let the name and tax columns appear without being in the
            ' GROUP BY.
            skupina = "sifzaposleni.oznaka, dodatki.boznaka"
            stolpci = "sifzaposleni.oznaka as delavec, max(sifzaposleni.davcna) as davcna, max(sifzaposleni.priimek) as priimek, max(sifzaposleni.ime) as ime, "
        End If
        ' Inner joins drop payments whose sifra has no dodatki row or whose delavec has no
        ' sifzaposleni row. The ORDER BY uses the same keys as the grouping.
        Dim dt As DataTable = getdt(ocnod, Sqlpar("select " & stolpci & "dodatki.boznaka as oznaka, sum(r.vrednost * 1.0) as znesek" &
            " from ((" & vir & ") as r inner join dodatki on r.sifra=dodatki.sifra) inner join sifzaposleni on r.delavec=sifzaposleni.oznaka" &
            " group by " & skupina & " order by " & skupina, m_datump))
        dt.TableName = "TABELA0"
        For Each r As DataRow In dt.Rows
            ' Rounding to decmestrek places happens after summing, so each total is rounded once
            ' rather than each payment.
            r("znesek") = Math.Round(vbmir.Fn(r("znesek")), CInt(decmestrek))
        Next
        If dt.Rows.Count > 0 Then row = dt.Rows(0) Else row = Nothing
        Return dt
    End Function
End Class
