' Builds double-entry journal rows from the odpp amounts for one chosen calculation date, and then
' either prints them or hands them to PrenesiPlace. izpispok checks the date, builds a report
' header and the SQL date filter, and stores that filter in par1. sestaviRSpok reads par1, so it
' depends on izpispok having run first. It then fills the shared dt table with credit rows per
' payer and debit rows per payer, or per order and payer. KNJIZI_KONTO posts one such row into
' promet and adds its amounts to the totals in temelj, with every write going through cngkTR.
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed as the final argument to the insert and to both total updates in KNJIZI_KONTO, so all
    ''' three writes go through the same object.
    ''' </summary>
    Private cngkTR As Object

    ''' <summary>
    ''' Expects a row shaped like sestaviRSpok output. dobro fills both kredit and sitkredit, and
    ''' breme fills both debet and sitdebet. Currency is fixed at EUR with rate 1, status is "P",
    ''' source is "O", and the booking date is today.
    ''' </summary>
    Sub KNJIZI_KONTO(ByVal rsg As DataRow)
        INSERTDR(ocngk, "promet", New String() {"konto", "dur", "datumknj",
                "opis", "status", "temeljnica", "strm", "idepa", "stevdok", "tujavaluta", "tecaj", "kredit", "sitkredit",
                "debet", "sitdebet", "izvor"},
          New Object() {Trim(vbmir.Fnc(rsg("konto"))), rsg("datum"), Today, vbmir.Fnc(rsg("opis")), "P", temeljnica.Text,
         vbmir.Fnc(rsg("strm")), vbmir.Fnc(rsg("idepa")), vbmir.Fnc(rsg("stevdok")), "EUR", 1,
                 vbmir.Fn(rsg("dobro")), vbmir.Fn(rsg("dobro")), vbmir.Fn(rsg("breme")), vbmir.Fn(rsg("breme")), "O"}, cngkTR)
        ' Single quotes in the temeljnica text are doubled so the literal stays intact: A'1
        ' becomes 'A''1'. Only these header totals are rounded to 2 decimals; the promet row keeps
        ' the unrounded amounts.
        updatevsota(ocngk, "temelj", "debet", Math.Round(rsg("breme"), 2), "where temeljnica='" & Replace(temeljnica.Text, "'", "''") & "' ", cngkTR)

        updatevsota(ocngk, "temelj", "kredit", Math.Round(rsg("dobro"), 2), "where temeljnica='" & Replace(temeljnica.Text, "'", "''") & "' ", cngkTR)

    End Sub
    ''' <summary>
    ''' When izpis is False the built rows go to PrenesiPlace; when it is True they are shown as the
    ''' report POR_tempok.
    ''' </summary>
    Sub izpispok(ByVal izpis As Boolean)
        Dim odi As New Frmotisk()
        Dim datum
        Dim pZaupos As String = ""
        If IsNothing(UCdateTemeljnicao.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateTemeljnicao.Focus()
            Exit Sub
        End If
        Dim dv As DataView
        ' If no calculation row is held yet, one is looked up for the chosen date, and the method
        ' stops with a message when none is found.
        If IsNothing(rsobracun) Then
            If Not najdidatumizplacila(UCdateTemeljnicao.Value, Nothing, Nothing) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information, "Opozorilo!")
                UCdateTemeljnicao.Focus()
                Exit Sub
            End If
        End If
        datum = UCdateTemeljnicao.Value

        ' Par(0) collects the header text and Par(1) collects an SQL fragment that starts with a
        ' space.
        odi.Par = New Object() {" ", " ", Nothing, False}
        If Not IsNothing(datum) Then
            odi.Par(1) = odi.Par(1) & " and  datum=" & sqlDatevalue(ocnod, datum)
            odi.Par(0) = odi.Par(0) & "Na dan: " & UCdateTemeljnicao.Value & " " & Chr(13) & Chr(10)
        End If
        ' Par(1) reads "  and  datum=X" with two leading spaces; dropping the first character
        ' leaves " and  datum=X". That fits directly after "where true" in sestaviRSpok.
        par1 = Microsoft.VisualBasic.Right(odi.Par(1), Len(odi.Par(1)) - 1)
        ' Types R and D use the calculation's own description as the header; every other type gets
        ' "ZA", the month name and the year.
        If rsobracun("tip") = "R" Or rsobracun("tip") = "D" Then
            odi.Par(0) = odi.Par(0) & rsobracun("opis") & Chr(13) & Chr(10)
        Else
            odi.Par(0) = odi.Par(0) & "ZA "
            Select Case Month(datum)
                Case 1
                    odi.Par(0) = odi.Par(0) & "JANUAR"
                Case 2
                    odi.Par(0) = odi.Par(0) & "FEBRUAR"
                Case 3
                    odi.Par(0) = odi.Par(0) & "MAREC"
                Case 4
                    odi.Par(0) = odi.Par(0) & "APRIL"
                Case 5
                    odi.Par(0) = odi.Par(0) & "MAJ"
                Case 6
                    odi.Par(0) = odi.Par(0) & "JUNIJ"
                Case 7
                    odi.Par(0) = odi.Par(0) & "JULIJ"
                Case 8
                    odi.Par(0) = odi.Par(0) & "AVGUST"
                Case 9
                    odi.Par(0) = odi.Par(0) & "SEPTEMBER"
                Case 10
                    odi.Par(0) = odi.Par(0) & "OKTOBER"
                Case 11
                    odi.Par(0) = odi.Par(0) & "NOVEMBER"
                Case 12
                    odi.Par(0) = odi.Par(0) & "DECEMBER"
            End Select
            ' Str puts a leading space before a positive year, and that space separates it from
            ' the month name.
            odi.Par(0) = odi.Par(0) & Str(Year(datum)) & Chr(13) & Chr(10)
        End If

        ' Right("00" & "3", 2) gives "03", so month 3 yields the year digits followed by "03".
        letomesec = Trim(Str(Year(datum))) & Microsoft.VisualBasic.Right("00" & Trim(Str(Month(datum))), 2)

        vbmir.SetHourglass()
        dv = New DataView
        dv.Table = sestaviRSpok()
        dv.Sort = "zap"
        vbmir.Setnormal()
        If izpis = False Then
            PrenesiPlace(dv)
        Else
            odi.Imeizpisa = "POR_tempok"
            odi.Rs0 = dv
            odi.sqlpar.Clear()
            odi.NapolniParametre(odi.sqlpar, TabTemeljnica, True)
            vbmir.ShowForm(odi, True, FormWindowState.Normal)
        End If
    End Sub
    ''' <summary>
    ''' Makes one credit row per payer on the account from code 50. It also makes debit rows on the
    ''' account from code 51 for payer "P", or code 52 otherwise, split per order when Postrm is
    ''' checked.
    ''' </summary>
    Function sestaviRSpok() As DataTable
        Dim konto As String = " "
        Dim kontop As String
        Dim kontoud As String = " "
        kontop = " "
        Najdiv(ocnod, "select opisnipodatek from odpk where sifra='50'", konto)
        Najdiv(ocnod, "select opisnipodatek from odpk where sifra='51'", kontoud)
        Najdiv(ocnod, "select opisnipodatek from odpk where sifra='52'", kontop)
        Dim dur As String

        sestaviRSpok = Nothing
        dt = New DataTable("TABELA0")
        vbmir.SetHourglass()
        dt.Columns.Add("Zap", Type.GetType("System.String"))
        dt.Columns("Zap").DefaultValue = ""
        dt.Columns.Add("Sifra", Type.GetType("System.String"))
        dt.Columns("Sifra").DefaultValue = ""
        dt.Columns.Add("opis", Type.GetType("System.String"))
        dt.Columns("opis").DefaultValue = ""
        dt.Columns.Add("konto", Type.GetType("System.String"))
        dt.Columns("konto").DefaultValue = ""
        dt.Columns.Add("strm", Type.GetType("System.String"))
        dt.Columns("strm").DefaultValue = ""
        dt.Columns.Add("idepa", Type.GetType("System.String"))
        dt.Columns("idepa").DefaultValue = ""
        dt.Columns.Add("stevdok", Type.GetType("System.String"))
        dt.Columns("stevdok").DefaultValue = ""

        dt.Columns.Add("Breme", Type.GetType("System.Decimal"))
        dt.Columns("Breme").DefaultValue = 0
        dt.Columns.Add("Dobro", Type.GetType("System.Decimal"))
        dt.Columns("Dobro").DefaultValue = 0
        dt.Columns.Add("Datum", Type.GetType("System.DateTime"))
        dt.Columns("Datum").DefaultValue = Nothing
        ' Sums znesek per payer using the date filter stored by izpispok.
        dur = "select sum(znesek) as svrednost,max(placnik) as splacnik " &
              "from odpp where true " & par1 & " group by placnik"

        mdbknjDT = getdt(ocnod, dur)
        For Each rsu As DataRow In mdbknjDT.Rows
            ' Only positive totals produce a row; zero or negative sums are skipped.
            If vbmir.Fn(rsu("svrednost")) > 0 Then
                RS = dt.NewRow
                dt.Rows.Add(RS)
                ' Payer "P" adds "podjetje" to the description; any other payer adds "delavci".
                If vbmir.Fnc(rsu("splacnik")) = "P" Then
                    dur = "podjetje"
                Else
                    dur = "delavci"
                End If

                RS("sifra") = "00"
                RS("datum") = UCdateTemeljnicao.Value
                RS("dobro") = vbmir.Fn(rsu("svrednost"))
                RS("breme") = 0
                RS("opis") = "Dod.pok. zavarovanje " & vbmir.Fnc(dur)
                RS("konto") = konto
                RS("strm") = Microsoft.VisualBasic.Space(15)
                RS.EndEdit()
            End If
        Next
        ' With Postrm checked, grouping by nalog and placnik gives one debit row per order and
        ' payer, with nalog used as strm; otherwise there is one debit row per payer.
        If Postrm.Checked = True Then
            dur = "select sum(znesek) as svrednost,max(nalog) as snalog,max(placnik) as splacnik " &
                                          "from odpp where true " & par1 & " group by nalog,placnik"
        Else
            dur = "select sum(znesek) as svrednost,max(placnik) as splacnik " &
                                          "from odpp where true " & par1 & " group by placnik"
        End If

        mdbknjDT = getdt(ocnod, dur)
        For Each rsu As DataRow In mdbknjDT.Rows
            If vbmir.Fn(rsu("svrednost")) > 0 Then
                RS = dt.NewRow
                dt.Rows.Add(RS)
                RS("sifra") = "00"
                RS("datum") = UCdateTemeljnicao.Value
                RS("dobro") = 0
                ' Credit and debit rows come from the same filtered odpp data. For example, payer
                ' P 100 and another payer 50 give credits of 100 and 50 on the code-50 account,
                ' and debits of 100 on code 51 and 50 on code 52.
                RS("breme") = rsu("svrednost")
                RS("opis") = "Dod.pok. zavarovanje "
                If vbmir.Fnc(rsu("splacnik")) = "P" Then
                    RS("konto") = kontoud
                Else
                    RS("konto") = kontop
                End If

                ' When nalog is null or Postrm is off, strm keeps its empty default.
                If Postrm.Checked AndAlso Not vbmir.IsnullE(rsu("Snalog")) Then
                    RS("strm") = vbmir.Fnc(rsu("Snalog"))
                End If

                RS.EndEdit()
            End If
        Next


        sestaviRSpok = dt
    End Function
End Class
