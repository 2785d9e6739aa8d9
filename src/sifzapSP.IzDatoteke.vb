' Reads the INI file named in iz_ini to list firms, and writes the chosen firm's ledger location
' (Potzagk) and a text-file path (potzatkdis) into the current record. iz_iniValidated fills
' iz_firma and selects the first item, which fires iz_firma_SelectedIndexChanged, which calls
' gettkdispot to read that path from the firm's maticni table. Prikazinaloge_Click opens payment
' orders either on the shared ocngk or on the ledger that Odprivirmane opens from Potzagk. In that
' second case it swaps ocngk only for as long as a modal dialog is open. Other handlers load hour
' totals for a date, check the account number format, and close the form or open history.
Imports System.Data.OleDb

Partial Public Class sifzapSP
    Inherits System.Windows.Forms.Form

    Friend WithEvents iz_imedat As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each item is a ValueDescriptionPair2 of (ledger location, firm name, INI section name); the
    ''' selection handler reads Value as the location and Description2 as the section.
    ''' </summary>
    Friend WithEvents iz_firma As System.Windows.Forms.ComboBox
    Friend WithEvents potzatkdis As System.Windows.Forms.TextBox
    Friend WithEvents Preklici As System.Windows.Forms.Button
    Friend WithEvents Shrani As System.Windows.Forms.Button
    ''' <summary>
    ''' These five hour fields receive the ur, urB, urR, urO and urI columns in Datum_Validated.
    ''' </summary>
    Friend WithEvents MurI As CYTELIO.NumericTextbox
    Friend WithEvents MurO As CYTELIO.NumericTextbox
    Friend WithEvents murR As CYTELIO.NumericTextbox
    Friend WithEvents murB As CYTELIO.NumericTextbox
    Friend WithEvents mur As CYTELIO.NumericTextbox

#Region "IZ DATOTEKE"
    Public Sub iz_iniValidated()
        ' Dir returns a non-blank name only when the file exists, so a missing INI leaves the firm
        ' list untouched.
        If Dir(iz_ini.Text) > " " Then
            Dim TKIME, dpot, i, INIIME, FR, TMP, dbfir As String
            Dim j As Integer
            INIIME = iz_ini.Text
            TMP = StripFileName(INIIME)
            iz_firma.Items.Clear()
            dbfir = Getfromini("poti", "firma", INIIME)
            ' The [poti] section is the main firm; [program] is the fallback for its name.
            If dbfir <= " " Then
                dbfir = Getfromini("program", "firma", INIIME)
            End If
            If dbfir.Trim > " " Then
                Dim cngkfirme = Getfromini("poti", "gk", INIIME)

                ' A gk connection string naming an SQL catalog is kept as "Initial Catalog=name";
                ' otherwise the folder is taken from its path with GK.MDB stripped.
                If InStr(cngkfirme, "Initial catalog", CompareMethod.Text) > 0 Then
                    dpot = "Initial Catalog=" & izloci_sqlime(cngkfirme)
                Else
                    dpot = izloci_pot(cngkfirme).Replace("GK.MDB", "")
                    If dpot <= " " Then
                        dpot = Getfromini("poti", "delovni imenik", INIIME)
                        If dpot <= " " Then
                            dpot = Getfromini("program", "delovni imenik", INIIME)
                        End If
                    End If
                    ' A drive path such as "C:\gk\" has its first backslash at position 3 and is
                    ' kept; "podatki\" has it at 8 and gets the INI file's folder prepended. Paths
                    ' with no backslash, or starting with one, are also kept.
                    If InStr(dpot, "\") > 3 Then
                        dpot = TMP & "\" & dpot
                    End If
                End If
                FR = "poti"
                i = Getfromini("POTI", "wissif", INIIME)
                TKIME = gettkdispot(i, dpot)
                iz_firma.Items.Add(New ValueDescriptionPair2(dpot, dbfir, FR))
                ' Sections Firma1 to Firma50 are scanned; any whose firma key is blank is skipped,
                ' so numbering gaps are allowed.
                For j = 1 To 50
                    FR = "Firma" & j
                    dbfir = Getfromini(FR, "firma", INIIME)
                    If dbfir.Trim > " " Then
                        cngkfirme = Getfromini(FR, "gk", INIIME)
                        If InStr(cngkfirme, "Initial catalog", CompareMethod.Text) > 0 Then
                            dpot = "Initial Catalog=" & izloci_sqlime(cngkfirme)
                        Else
                            dpot = izloci_pot(cngkfirme).Replace("GK.MDB", "")
                            If dpot <= " " Then
                                dpot = Getfromini(FR, "delovni imenik", INIIME)
                            End If
                            If InStr(dpot, "\") > 3 Then
                                dpot = TMP & "\" & dpot
                            End If
                        End If
                        iz_firma.Items.Add(New ValueDescriptionPair2(dpot, dbfir, FR))
                    End If
                Next
            End If
            If iz_firma.Items.Count > 0 Then
                iz_firma.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns "" on any failure, because errors while connecting or reading are swallowed.
    ''' </summary>
    Function gettkdispot(ByVal SE As String, ByVal LDELDIR As String)
        Dim i As String
        Dim cn = Nothing
        Dim ini As String = Me.iz_ini.Text
        Dim CNOP = Getfromini(SE, "wissif", ini)
        gettkdispot = ""

        Try
            ' Points the WISSIF.MDB data source (case-insensitive match) at the firm's folder by
            ' plain concatenation, so LDELDIR must already end with a separator.
            If LDELDIR > " " Then
                CNOP = Replace(CNOP, "Data source=WISSIF.MDB", "Data source=" & LDELDIR & "WISSIF.MDB", , , CompareMethod.Text)
            End If
            ' A connection string without "provider" is treated as SQL Server; any other goes
            ' through OLE DB.
            If InStr(CNOP, "provider", CompareMethod.Text) = 0 Then
                cn = New SqlClient.SqlConnection(CNOP)
            Else
                cn = New OleDb.OleDbConnection(CNOP)
            End If
            Dim dr As DataRow = WNDATA.getDR(cn, "Select * from maticni")
            i = Fnc(dr("pottkdis"))
            ' A blank pottkdis field in the first maticni row falls back to TKDIS.TXT before
            ' BESEDA is applied.
            If Trim(i) = "" Then
                i = "TKDIS.TXT"
            End If
            Dim tkime = BESEDA(i)
            gettkdispot = tkime
        Catch e As Exception
        End Try
        ' Cleanup has its own Try because cn is still Nothing if construction failed.
        Try
            cn.CLOSE()
            cn.dispose()
        Catch e As Exception
        End Try
    End Function
    Private Sub iz_firma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iz_firma.SelectedIndexChanged
        iz_imedat.Text = DirectCast(iz_firma.SelectedItem, ValueDescriptionPair2).Value
        ' Writes straight into the bound row, so both paths change the record even before saving.
        Me.TABELABindingSource.Current("Potzagk") = iz_imedat.Text
        potzatkdis.Text = gettkdispot(DirectCast(iz_firma.SelectedItem, ValueDescriptionPair2).Description2, iz_imedat.Text)
        Me.TABELABindingSource.Current("potzatkdis") = potzatkdis.Text
    End Sub

#End Region
    ''' <summary>
    ''' Opens ocnvir on the proprietor's own ledger (potzagk); says so and returns False when it can't.
    ''' </summary>
    Private Function Odprivirmane() As Boolean
        Dim ctekgk, Scn As String
        Try
            ' For SQL, the catalog found in ocngk is replaced inside cngk by the record's "Initial
            ' Catalog=..." value. For example, with ocngk on GK1 and potzagk "Initial
            ' Catalog=GK2", the string opened uses GK2. This works only if cngk contains the same
            ' catalog text.
            If InStr(TABELABindingSource.Current("potzagk"), "Initial catalog", CompareMethod.Text) > 0 Then
                ctekgk = "Initial Catalog=" & izloci_sqlime(ocngk.ConnectionString)
                Scn = cngk.Replace(ctekgk, TABELABindingSource.Current("potzagk"))
                ocnvir = New SqlClient.SqlConnection(Scn)
                ocnvir.open()
            Else
                ' For Jet, potzagk is a folder prefix joined directly to GK.MDB. The caller owns
                ' ocnvir and must close it.
                ocnvir = New OleDb.OleDbConnection("Provider=Microsoft.jet.OLEDB.4.0; Data source=" & TABELABindingSource.Current("potzagk") & "GK.MDB; User id=admin; Password=;")
                ocnvir.open()
            End If
        Catch ex As Exception
            MsgBox("Napaka pri odpiranju povezane baze za GK! " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Napaka")
            Return False
        End Try
        Return True
    End Function
    Private Sub Prikazinaloge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prikazinaloge.Click
        Dim ocnodg As Object
        If IsNothing(TABELABindingSource.Current) Then Exit Sub
        ' ocngk points at the proprietor's ledger only while the modal dialog runs; it is restored
        ' and ocnvir closed right after. This is why ShowDialog, not Show, is needed in this
        ' branch.
        If Fnb(TABELABindingSource.Current("PRENESIVIRMAN")) Then
            If Not Odprivirmane() Then Exit Sub
            ocnodg = ocngk
            ocngk = ocnvir
            ' A personal ("L") relationship where the payer is not the firm uses first and last
            ' name; otherwise the form's ime is used. Both are cut to 30 characters.
            If (Fnc(TABELABindingSource.Current("razmerje")) = "L") And Not TABELABindingSource.Current("placnikjefirma") Then
                Dim DD As New izpis_virmanov(ocnvir, Strings.Left(Fnc(TABELABindingSource.Current("osebnoime")) & " " & Fnc(TABELABindingSource.Current("priimek")), 30), Me.tek_racun.Text, Fnc(TABELABindingSource.Current("potzatkdis")))
                DD.ShowDialog()
            Else
                Dim DD As New izpis_virmanov(ocnvir, Strings.Left(Me.ime.Text, 30), Me.tek_racun.Text, Fnc(TABELABindingSource.Current("potzatkdis")))
                DD.ShowDialog()
            End If
            ocngk = ocnodg
            ocnvir.Close()
            ocnvir.Dispose()
        Else
            ' Here the shared ocngk is reused and never closed, so a modeless window is allowed.
            ocnvir = ocngk
            If (Fnc(TABELABindingSource.Current("razmerje")) = "L") And Not TABELABindingSource.Current("placnikjefirma") Then
                Dim DD As New izpis_virmanov(ocnvir, Strings.Left(Fnc(TABELABindingSource.Current("osebnoime")) & " " & Fnc(TABELABindingSource.Current("priimek")), 30), Me.tek_racun.Text, Fnc(TABELABindingSource.Current("potzatkdis")))
                DD.Show()
            Else
                Dim DD As New izpis_virmanov(ocnvir, Strings.Left(Me.ime.Text, 30), Me.tek_racun.Text, Fnc(TABELABindingSource.Current("potzatkdis")))
                DD.Show()
            End If
        End If
    End Sub
    Private Sub Datum_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datum.Validated
        If IsDate(Me.Datum.Value) Then
            ' Single quotes in oznaka are doubled so the literal stays valid. If no row matches,
            ' the date and hour fields keep their values.
            Dim sql = "select * from zasprometsp where zasebnik='" & oznaka.Text.Replace("'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(ocnod, Me.Datum.Value)
            Dim dpdatum As DataRow = Nothing
            If WNDATA.NajdivDR(ocnod, sql, dpdatum) Then
                If Not IsDBNull(dpdatum("datumizpl")) Then
                    Me.Datumizpl.SetValue = dpdatum("datumizpl")
                End If
                Me.mur.SetValue = Fn(dpdatum("ur"))
                Me.murB.SetValue = Fn(dpdatum("urB"))
                Me.murR.SetValue = Fn(dpdatum("urR"))
                Me.MurO.SetValue = Fn(dpdatum("urO"))
                Me.MurI.SetValue = Fn(dpdatum("urI"))
            End If
        End If
    End Sub
    Private Sub tek_racun_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tek_racun.Validating
        Dim kons As String = sender.Text
        ' Pads with x, then requires the 11th character from the end to be "-". "12345-1234567890"
        ' passes; "123" becomes "xxxxxxxx123" and fails. A blank entry passes.
        If sender.text > " " And Not (Strings.Left(Strings.Right("xxxxxxxxxxxxxxxx" & kons, 11), 1) = "-") Then
            MsgBox("Napačen vnos transakcijskega računa - vnesi ga v obliki xxxxx-xxxxxxxxxx ", MsgBoxStyle.Information, "Napačen vnos")
            ' Cancelling keeps focus in tek_racun until the entry is valid or cleared.
            e.Cancel = True
        End If
    End Sub

    Private Sub Datum_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datum.Load

    End Sub

    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        ' A record with no oznaka is cancelled, not saved. Preklici is enabled first because
        ' PerformClick does nothing on a disabled button.
        If oznaka.Text <= " " Then
            Preklici.Enabled = True
            Preklici.PerformClick()
            Me.Dispose()
            Exit Sub
        End If
        If Me.Shrani.Enabled Then
            Shrani.PerformClick()
        End If
        Me.Dispose()
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' This is a string comparison, so levels "01" to "03" pass and "04" does not.
        If vbmir.M_nivo <= "03" Then
            If Not IsNothing(WNDATA.ocnODlog) Then
                Dim Sd As sifzgodovinaTAB
                Dim INIod As String = ""
                If Not IsNothing(TABELABindingSource.Current) Then
                    INIod = Fnc(TABELABindingSource.Current("oznaka"))
                End If
                ' With no current record, history opens with an empty oznaka.
                Sd = New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "zasebniki", "oznaka", "priimek", "Oznaka zasebnika", INIod, "")
                Sd.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' True only between a tab's Selecting event and the SelectedIndexChanged that follows it.
    ''' </summary>
    Private vSELECTING As Boolean
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        vSELECTING = False
    End Sub
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        vSELECTING = True
    End Sub
    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
End Class
