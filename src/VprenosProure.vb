''' <summary>
''' A dialog that turns the monthly norm hours each active employee booked in DNPROOPERACIJE into
''' rows of the prometvp table. The constructor receives the source connection string, the month
''' date and a description. Load sets up the MASVP lookup, which supplies the fallback code. Dodaj
''' reads the employees, opens the source connection, and inserts one row for each operation, order
''' and day group whose code is found in vp. The form then reports the count and closes.
''' </summary>
Public Class VprenosProure
    Dim Potpro As String = ""
    Public Sub New(ByVal Ppotpro As String, ByVal Pdatum As Date, ByVal Popis As String)
        InitializeComponent()
        Potpro = Ppotpro
        Datum.Value = Pdatum
        Opisobracuna.Text = Popis
    End Sub

    Private Sub VprenosProure_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Citaj_FORMElement(Me, MASVP)
        MASVP.SQLcn = "WOD"
        ' #Text# in these queries is the placeholder the lookup replaces with what the user typed.
        MASVP.SQLdropdown = "Select Sifra, Naziv from vp order by sifra "
        MASVP.SQLvalid = "Select  Sifra, naziv  from vp where sifra='#Text#'"
        MASVP.SQLwherenum = "sifra>='#Text#' order by sifra"
        MASVP.sqlwherestring = "sifra like '%#Text#%' or  naziv like '%#Text#%' ORDER BY Naziv "
        MASVP.sqlwherestringdo2 = "NAZIV >= '#Text#' or sifra like '#Text#%' ORDER BY Naziv"
        ' An empty value passes the lookup itself, so Dodaj has to reject it on its own.
        MASVP.DovoliPrazno = True
        MASVP.DovoliBrezValidacije = False
        MASVP.DGcolsizes = "40,fill"
    End Sub

    Private Sub Dodaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dodaj.Click
        Dim mastep As String
        Dim datumobr As DateTime
        Dim izp As String
        ' Empty or single-space text fails the string comparison and stops the import before
        ' anything is written.
        If MASVP.Text <= " " Then Beep() : MASVP.Focus() : Exit Sub


        mastep = MASVP.Text
        Dodaj.Enabled = False
        SetHourglass()
        datumobr = Datum.Value

        Dim origen_data As DataTable
        Dim stka As Integer, sql As String, cnpro As Object, UPOSTEVILKA As Decimal, Odelavec As String, Ddelavec As String
        Dim rowd As DataRow, rowi As DataRow
        Dim tmi As DataTable
        Dim jeSQL As Boolean
        stka = 0
        Odelavec = Zap0.Text
        Ddelavec = ""
        ' With only the first employee code filled in, the range collapses to that one code.
        If Zap1.Text > " " Then
            Ddelavec = Zap1.Text
        Else
            Ddelavec = Odelavec
        End If

        If Odelavec > " " Then
            sql = "Select * from sifzaposleni where aktiven and oznaka>='" & Replace(Odelavec, "'", "''") & "' and oznaka<='" & Replace(Ddelavec, "'", "''") & "' order by oznaka"
        Else
            sql = "Select * from sifzaposleni where aktiven order by oznaka"
        End If
        origen_data = getdt(ocnod, sql)

        If Not IsNothing(origen_data) Then

            ' A connection string without the word provider (any case) is treated as SQL Server;
            ' otherwise OleDb is used.
            jeSQL = InStr(Potpro, "provider", CompareMethod.Text) = 0
            ' Every WPC.MDB data source is rewritten to sit under deldir, ignoring case.
            If deldir > " " Then Potpro = Replace(Potpro, "Data source=WPC.MDB", "Data source=" & deldir & "WPC.MDB", 1, -1, CompareMethod.Text)
            cnpro = Nothing
            If jeSQL Then
                cnpro = New SqlClient.SqlConnection(Potpro)
            Else
                cnpro = New OleDb.OleDbConnection(Potpro)
            End If

            For Each rowd In origen_data.Rows

                sql = "Select SUM(NORMAUR) AS SUR, MAX(OP) AS VP, MAX(NALOG) AS DN, MAX(DELAVEC) from DNPROOPERACIJE "
                ' Grouping by OP, NALOG and DATUM yields one row per operation, order and day in
                ' the chosen month, so MAX(OP) is simply that group's OP.
                sql &= " where NORMAUR IS NOT NULL AND  delavec='" & Replace(rowd("oznaka") & "", "'", "''") & "' and MONTH(datum)=" & datumobr.Month & " AND YEAR(DATUM)=" & datumobr.Year & " GROUP  BY OP,NALOG,DATUM "
                tmi = getdt(cnpro, sql)


                If Not IsNothing(tmi) Then
                    For Each rowi In tmi.Rows
                        ' Groups with no operation code fall back to the code chosen in MASVP.
                        If Fnc(rowi("vp")) > " " Then
                            izp = rowi("vp")
                        Else
                            izp = MASVP.Text
                        End If
                        'Dodaj vplačilo
                        UPOSTEVILKA = 100
                        ' UPOSTEVILKA is reset to 100 before each lookup, and nothing is inserted
                        ' or counted unless Najdiv returns True.
                        If Najdiv(ocnod, Sqlpar("Select  Sifra, procent  from vp where sifra=@SIFRA", izp), UPOSTEVILKA) Then
                            Dim Povpre As Decimal = 8
                            Dim Ostdni As Integer = 0
                            If Val(Fnc(rowd("skupina_prisotnost"))) > 0 Then
                                ' The group presence is divided by 5 to get hours per day, for
                                ' example 42 gives Round(8.4) = 8.
                                Povpre = Math.Round(Val(rowd("skupina_prisotnost")) / 5)
                            End If
                            'PRISOTNOSTDAN
                            If Fn(rowd("prisotnost")) > 0 And Fn(rowd("prisotnost")) < 16 Then
                                ' A personal presence between 1 and 15 overrides the group value.
                                Povpre = Fn(rowd("prisotnost"))
                            End If
                            'izračun ostanka dni
                            If Povpre > 0 Then
                                ' Math.Round rounds halves to even, so 45 hours at 6 per day gives
                                ' 7.5, which becomes 8, while 22.5 becomes 22.
                                Ostdni = Math.Round(Fn(rowi("sur")) / Povpre)
                            End If
                            Dim params(8) As Object
                            params(0) = Trim(rowd("oznaka"))
                            params(1) = datumobr
                            params(2) = Trim(Fnc(rowi("DN")))
                            params(3) = izp
                            params(4) = UPOSTEVILKA
                            params(5) = Fn(rowi("sur"))
                            params(6) = m_userlog
                            params(7) = Now
                            params(8) = Ostdni
                            ' The column names pair with params by position, so the two lists must
                            ' keep the same order.
                            INSERTDR(ocnod, "prometvp", New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "vneseluporabnik", "datum_vnosa", "dni"}, params)
                            stka = stka + 1
                        End If
                        'Končaj vplačilo
                    Next
                End If
            Next

            ' The connection is closed only when the employee query returned a table.
            cnpro.close()

        End If

        MsgBox("Število dodanih plačil:" & Str(stka), , "Opravilo je končano")
        Setnormal()
        Dodaj.Enabled = True
        Shrani_formo(Me)
        ' The form is closed after one run, so each import needs a new dialog (disposed inside its
        ' ShowDialog, Mono would leave the other windows disabled).
        Close()
    End Sub

End Class
