' Reads one company section of the INI file INIF and builds the connection strings for the OD,
' partner, wissif and gk databases and for two shape connections, pointing bare Access file names
' at the working directory. On the first run in a working directory, any missing Access database
' and its log database are copied from the ODMDB folder beside the executable, and a marker INI
' file is written. It then creates the shared connection objects, each main database with a
' companion log connection, and fills the form's labels. Next it applies pending .upg upgrade
' files and seeds default rows after an OD upgrade. It ends by reading flags from maticni and
' writing the entry log.
Imports System.Data.OleDb
Imports CYTELIO.WNDATA

Partial Public Class Akazalo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns all the shared connection strings and connection objects, so steps that use a
    ''' connection come after the block that creates it; TESTupg True also checks the upgrade log
    ''' for a newer package.
    ''' </summary>
    Sub Odpribaze(Optional ByVal TESTupg As Boolean = False)
        Dim FIRMA As String
        Dim blnew As String
        Dim s As String
        ' m_izbrano 0 selects section POTI, any other value N selects FIRMAN, e.g. 3 gives section
        ' FIRMA3.
        If m_izbrano = 0 Then
            FIRMA = "POTI"
        Else
            FIRMA = "FIRMA" & m_izbrano
        End If

        Nfirma = Getfromini(FIRMA, "firma", INIF)
        deldir = Getfromini(FIRMA, "Delovni imenik", INIF)
        ' With no working directory configured, the folder of INIF plus a trailing backslash is
        ' used, so file names can be appended directly.
        If deldir = "" Then deldir = StripFileName(INIF) & "\"
        cnod = Getfromini(FIRMA, "od", INIF)
        ' Replace here is case-insensitive and replaces every match, so with deldir "D:\work\" the
        ' text "Data source=od.MDB" becomes "Data source=D:\work\OD.MDB"; a data source that
        ' already has a path does not match and is kept.
        If deldir > " " Then cnod = Replace(cnod, "Data source=od.MDB", "Data source=" & deldir & "OD.MDB", , -1, vbTextCompare)
        cnodshape = Getfromini(FIRMA, "odshape", INIF)
        If deldir > " " Then cnodshape = Replace(cnodshape, "Data source=OD.MDB", "Data source=" & deldir & "OD.MDB", , -1, vbTextCompare)
        CNpart = Getfromini(FIRMA, "partner", INIF)
        If deldir > " " Then CNpart = Replace(CNpart, "Data source=partner.MDB", "Data source=" & deldir & "PARTNER.MDB", , -1, vbTextCompare)
        CNwis = Getfromini(FIRMA, "wissif", INIF)
        If deldir > " " Then CNwis = Replace(CNwis, "Data source=WISSIF.MDB", "Data source=" & deldir & "WISSIF.MDB", , -1, vbTextCompare)

        cngkshape = Getfromini(FIRMA, "gkshape", INIF)
        If deldir > " " Then cngkshape = Replace(cngkshape, "Data source=gk.MDB", "Data source=" & deldir & "gk.MDB", , -1, vbTextCompare)
        cngk = Getfromini(FIRMA, "gk", INIF)
        ' cngkvini keeps the gk string exactly as written in the INI file, before the working
        ' directory is put in.
        cngkvini = cngk
        If deldir > " " Then cngk = Replace(cngk, "Data source=gk.MDB", "Data source=" & deldir & "gk.MDB", , -1, vbTextCompare)
        ' A string without the word "provider" is treated as SQL Server; Access strings name an
        ' OLE DB provider, so their flag is False.
        jeCNodsql = (InStr(cnod, "provider", vbTextCompare) = 0)
        jeCNgksql = (InStr(cngk, "provider", vbTextCompare) = 0)
        JeCNpartSQL = (InStr(CNpart, "provider", vbTextCompare) = 0)
        JeCNwisSQL = (InStr(CNwis, "provider", vbTextCompare) = 0)
        ' Both shape flags are fixed to False here, so the shape connections are always OleDb.
        jeCNgkshapesql = False
        jeCNodshapesql = False
        blnew = Application.StartupPath
        ' The marker file is written at the end of this block even when nothing was copied, so the
        ' copy step runs at most once per working directory.
        If Not IO.File.Exists(deldir & "ODmdbcreate.ini") Then
            If Not JeCNpartSQL Then
                Dim tpart As String
                tpart = izloci_pot(CNpart)
                ' A file is copied only when it is absent and the ODMDB template exists, so
                ' existing data is never overwritten.
                If Not IO.File.Exists(tpart) Then
                    If IO.File.Exists(blnew & "\ODMDB\PARTNER.MDB") Then
                        IO.File.Copy(blnew & "\ODMDB\PARTNER.MDB", tpart)
                        KopirajDnevnik(blnew, "PARTNER", tpart)
                        INIWrite(deldir & "ODmdbcreate.ini", "NOVO", "PARTNERmdb", Now.ToString)

                    End If
                End If
            End If
            If Not JeCNwisSQL Then
                Dim twis As String
                twis = izloci_pot(CNwis)
                If Not IO.File.Exists(twis) Then
                    If IO.File.Exists(blnew & "\ODMDB\WISSIF.MDB") Then
                        IO.File.Copy(blnew & "\ODMDB\WISSIF.MDB", twis)
                        KopirajDnevnik(blnew, "WISSIF", twis)
                        INIWrite(deldir & "ODmdbcreate.ini", "NOVO", "WISSIFmdb", Now.ToString)
                    End If
                End If
            End If
            If Not jeCNodsql Then
                Dim tod As String
                tod = izloci_pot(cnod)
                If Not IO.File.Exists(tod) Then
                    If IO.File.Exists(blnew & "\ODMDB\OD.MDB") Then
                        IO.File.Copy(blnew & "\ODMDB\OD.MDB", tod)
                        KopirajDnevnik(blnew, "OD", tod)
                        INIWrite(deldir & "odmdbcreate.ini", "NOVO", "odmdb", Now.ToString)

                        ' A freshly copied OD database gets its links set to the partner and
                        ' wissif file paths, which were already resolved against deldir above.
                        wpcsetlink(tod, ";DATABASE=" & izloci_pot(CNpart))
                        WISsetlink(tod, ";DATABASE=" & izloci_pot(CNwis))
                    End If
                End If
            End If
            ' The ledger's database (its stand-in in ODMDB), which payment orders and GL posting use.
            If Not jeCNgksql Then
                Dim tgk As String
                tgk = izloci_pot(cngk)
                If Not IO.File.Exists(tgk) Then
                    If IO.File.Exists(blnew & "\ODMDB\gk.MDB") Then
                        IO.File.Copy(blnew & "\ODMDB\gk.MDB", tgk)
                        KopirajDnevnik(blnew, "gk", tgk)
                        INIWrite(deldir & "ODmdbcreate.ini", "NOVO", "gkmdb", Now.ToString)
                    End If
                End If
            End If

            INIWrite(deldir & "odmdbcreate.ini", "NOVO", "IMENIK", Now.ToString)
        End If
        ' The log connections and strings are reset before each is rebuilt, so on the SQL branch
        ' and on the Access branch alike they refer only to the selected company.
        ocngklog = Nothing
        If jeCNgksql Then
            ocngk = New SqlClient.SqlConnection(cngk)
            ocngklog = New SqlClient.SqlConnection(Sql_dnevnik(cngk))
        Else
            ocngk = New OleDbConnection(cngk)
            Dim imebaze As String = izloci_DB(cngk)
            ' For Access the log file is the database file with "_log" before the extension, e.g.
            ' gk.mdb becomes gk_log.mdb in an otherwise unchanged string; the match ignores case.
            ocngklog = New OleDbConnection(Replace(cngk, imebaze & ".mdb", imebaze & "_log.mdb", , -1, vbTextCompare))
        End If

        If jeCNgkshapesql Then
            ocngkshape = New SqlClient.SqlConnection(cngkshape)
        Else
            ocngkshape = New OleDbConnection(cngkshape)
        End If
        cnODlog = ""
        ocnODlog = Nothing
        If jeCNodsql Then
            ocnod = New SqlClient.SqlConnection(cnod)
            ' The log database name is the database name plus "_log", e.g. PLACE becomes
            ' PLACE_log. Only the database name changes; server and login stay as they are.
            cnODlog = Sql_dnevnik(cnod)
            ocnODlog = New SqlClient.SqlConnection(cnODlog)
        Else
            ocnod = New OleDbConnection(cnod)
            Dim imebaze As String
            imebaze = izloci_DB(cnod)
            cnODlog = Replace(cnod, imebaze & ".mdb", imebaze & "_log.mdb", , -1, vbTextCompare)
            ocnODlog = New OleDbConnection(cnODlog)
        End If
        If jeCNodshapesql Then
            ocnodshape = New SqlClient.SqlConnection(cnodshape)
        Else
            ocnodshape = New OleDbConnection(cnodshape)
        End If
        cnPARTlog = ""
        ocnPARTlog = Nothing
        If JeCNpartSQL Then
            ocnPART = New SqlClient.SqlConnection(CNpart)
            cnPARTlog = Sql_dnevnik(CNpart)
            ocnPARTlog = New SqlClient.SqlConnection(cnPARTlog)
        Else
            ocnPART = New OleDbConnection(CNpart)
            Dim imebaze As String
            imebaze = izloci_DB(CNpart)
            cnPARTlog = Replace(CNpart, imebaze & ".mdb", imebaze & "_log.mdb", , -1, vbTextCompare)

            ocnPARTlog = New OleDbConnection(cnPARTlog)
        End If
        cnWISlog = ""
        ocnWISlog = Nothing
        If JeCNwisSQL Then
            ocnwis = New SqlClient.SqlConnection(CNwis)
            cnWISlog = Sql_dnevnik(CNwis)

            ocnWISlog = New SqlClient.SqlConnection(cnWISlog)
        Else
            ocnwis = New OleDbConnection(CNwis)
            Dim imebaze As String
            imebaze = izloci_DB(CNwis)
            cnWISlog = Replace(CNwis, imebaze & ".mdb", imebaze & "_log.mdb", , -1, vbTextCompare)

            ocnWISlog = New OleDbConnection(cnWISlog)
        End If
        ' The reports folder falls back to the INIF folder in the same way as the working
        ' directory.
        iniP = Getfromini(FIRMA, "izpisi", INIF)
        If iniP = "" Then iniP = StripFileName(INIF) & "\"
        M_Se = FIRMA
        Akazalodeldir.Text = deldir
        akazaloizpisi.Text = iniP
        Lverzija.Text = "Verzija: " & Application.ProductVersion
        ' Shows the OD data source followed by the name that izloci_sqlime takes from the OD
        ' string.
        Akazalods.Text = ocnod.DataSource & "  " & izloci_sqlime(cnod)
        Me.Text = "Plače " & Nfirma
        ' The label text comes from key "vrata"; when that is empty it is "ARHIV" if the company
        ' name contains ARHIV, otherwise the company name, and it is set only when not blank.
        s = Getfromini(FIRMA, "vrata", INIF)
        If s = "" AndAlso InStr(Nfirma, "ARHIV", CompareMethod.Text) > 0 Then
            s = "ARHIV"
        End If

        If s = "" Then s = Nfirma
        If s > " " Then
            Lvrata.Text = s
        End If
        ' The marker file is deleted before reindex runs, so one request triggers one reindex.
        If IO.File.Exists(deldir & "odreindex.tmp") Then
            IO.File.Delete(deldir & "odreindex.tmp")
            reindex(ocnod)

        End If
        If TESTupg Then
            Dim fulog As String
            ' The upgrade log lives beside the executable and is named from the product name plus
            ' UPGLOG.INI.
            fulog = Application.StartupPath & "\" & Application.ProductName & "UPGLOG.INI"

            Dim ZadnjiPaket, UPGini, UpgImenikbaza, UpgImenikIzpis As String
            ZadnjiPaket = Getfromini("UPG", "ZadnjiPaket", fulog)
            UPGini = Getfromini("UPG", "UPGini", fulog)
            ' Runs only when the upgrade log names a different INI file and its last package is
            ' greater, compared as strings, than the one recorded in INIF.
            If ZadnjiPaket > " " AndAlso UPGini > " " AndAlso UPGini <> INIF Then
                Dim atest As String
                atest = Getfromini("UPG", "ZadnjiPaket", INIF)
                UpgImenikbaza = Getfromini("UPG", "UpgImenikbaza", fulog)
                UpgImenikIzpis = Getfromini("UPG", "UpgImenikIZPISI", fulog)
                If ZadnjiPaket > atest AndAlso (UpgImenikbaza > " " Or UpgImenikIzpis > " ") Then
                    programUpgradeINI(ZadnjiPaket, UpgImenikbaza, UpgImenikIzpis)

                End If

            End If
        End If
        ' Each .upg file in the working directory is applied through a modal Frmupg against its
        ' own connection; the third argument is True for partner, wissif and gk and False for od.
        If IO.File.Exists(deldir & "partner.upg") Then
            Dim UG As New Frmupg(ocnPART, deldir & "partner.upg", True)
            UG.ShowDialog()
            UG.Dispose()
        End If
        If IO.File.Exists(deldir & "wissif.upg") Then
            Dim UG As New Frmupg(ocnwis, deldir & "wissif.upg", True)
            UG.ShowDialog()
            UG.Dispose()
        End If
        If IO.File.Exists(deldir & "od.upg") Then
            Dim UG As New Frmupg(ocnod, deldir & "od.upg", False)


            UG.ShowDialog()
            UG.Dispose()
            ' After an OD upgrade, an existing but empty skupineprisp is seeded once; because the
            ' check is on emptiness, a second run adds no duplicates.
            If jetable(ocnod, "skupineprisp") Then
                If Not Najdiv(ocnod, "select * from skupineprisp") Then
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"01", "Prispevki za redno delo"})
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"02", "Prispevki - refundacije"})
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"03", "Prispevki - neplačan izostanek"})
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"04", "Prispevki zasebnik"})
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"07", "Prispevki - razlika do minimalne plače"})
                    INSERTDR(ocnod, "skupineprisp", New String() {"sifra", "naziv"}, New Object() {"11", "Prispevki od bonitet"})
                    updateDR(ocnod, "sifzaposleni", New String() {"jeinvalidnadkvoto"}, New Object() {True}, "where invalid=101 ")
                    If Not Najdiv(ocnod, "select * from osnove") Then
                        Dim dt As DataTable
                        Dim codtts As String
                        ' Fills osnove from the distinct non-blank sk_osnove codes in vp; code
                        ' "01" gets a descriptive name and every other code is used as its own
                        ' name.
                        dt = getdt(ocnod, "select distinct sk_osnove from vp  where sk_osnove>' ' order by sk_osnove")
                        codtts = ""
                        For Each rw In dt.Rows
                            If rw("SK_OSNOVE") = "01" Then
                                codtts = "Osnova za minulo delo"
                            Else
                                codtts = rw("SK_OSNOVE")
                            End If
                            INSERTDR(ocnod, "osnove", New String() {"sifra", "naziv"}, New Object() {rw("sk_osnove"), codtts})
                        Next

                    End If
                    ' If any employee has razmerje 'Z', every maticni row with sp=0 in the wissif
                    ' database is set to True.
                    If Najdiv(ocnod, "select * from sifzaposleni where razmerje='Z' ") Then
                        updateDR(ocnwis, "maticni", New String() {"sp"}, New Object() {True}, "where sp=0")

                    End If
                End If
            End If

        End If
        If IO.File.Exists(deldir & "gk.upg") Then
            Dim UG As New Frmupg(ocngk, deldir & "gk.upg", True)
            UG.ShowDialog()
            UG.Dispose()
        End If
        Najdiv(ocnwis, "select idepa,javnauprava,sp from maticni", JEjavnauprava, Jesp)

        ' Any exception from the table check is swallowed, leaving the button's enabled state as
        ' it was.
        Try
            If Not jetable(ocnod, "ZASprisp") Then
                ButtonZasebniki.Enabled = False
            Else
                ButtonZasebniki.Enabled = True
            End If
        Catch ex As Exception

        End Try
        ' The OD log connection is tested first; the entry record is written only while Ulogkljuc
        ' is negative.
        TESTLOGCN(ocnODlog)
        If Ulogkljuc < 0 Then
            pisi_ulog_vstop()
        End If
        ponastavi_prispevke_od_min()
    End Sub


    ''' <summary>A database copied from ODMDB (ime: OD, PARTNER, WISSIF, gk) gets its log database from there too, unless it has one.</summary>
    Private Sub KopirajDnevnik(ByVal blnew As String, ByVal ime As String, ByVal baza As String)
        ' The log path is the database path with ".mdb" replaced ignoring case, e.g.
        ' D:\work\OD.MDB gives D:\work\OD_log.mdb; an existing log file is left untouched.
        Dim dnevnik As String = Replace(baza, ".mdb", "_log.mdb", , , vbTextCompare)
        If Not IO.File.Exists(dnevnik) Then IO.File.Copy(blnew & "\ODMDB\" & ime & "_log.mdb", dnevnik)
    End Sub
End Class
