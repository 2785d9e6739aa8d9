' Prints two payroll reports: a ledger posting sheet and a bank payment package. izpis39 checks
' the chosen date, builds the report heading and an SQL date filter, and stores that filter in the
' shared field par1. sestaviRS39 reads par1, so it depends on izpis39 having set it first. It
' fills a table with one block per posting definition. BankartIzpis checks its two dates and
' normalises the package number. It then creates the bank package, or recreates it after asking,
' and shows the report.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the package number, which BankartIzpis rewrites as three zero-padded digits before
    ''' using it in queries and in the report heading.
    ''' </summary>
    Friend WithEvents Stevilkapaketa As System.Windows.Forms.TextBox

    ''' <summary>
    ''' With izpis False the rows are passed to PrenesiPlace instead of being shown. With True they
    ''' go to the POR_temeljnica report.
    ''' </summary>
    Public Sub izpis39(ByVal izpis As Boolean)
        Dim y As New Frmotisk
        Dim bo As String
        Dim datumo As Object
        Dim bos As String = ""
        If IsNothing(UCdateTemeljnicao.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateTemeljnicao.Focus()
            Exit Sub
        End If
        Dim rss1 As DataView
        Dim v As Integer
        ' A payroll record that is already loaded is reused as is. Only when none is loaded is the
        ' chosen date looked up, and the method stops if that date has no payroll.
        If IsNothing(rsobracun) Then
            If Not najdidatumizplacila(UCdateTemeljnicao.Value) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information, "Opozorilo!")
                UCdateTemeljnicao.Focus()
                Exit Sub
            End If
        End If
        datumo = UCdateTemeljnicao.Value
        ' Par(0) is the heading text, Par(1) the SQL filter and Par(3) a flag. Par(2) is left
        ' unset.
        y.Par = New Object(3) {}
        y.Par(0) = " "
        y.Par(1) = " "
        y.Par(3) = False

        If Not IsNothing(datumo) Then
            y.Par(1) = y.Par(1) & " and  datumo=" & WNDATA.sqlDatevalue(ocnod, datumo)
            y.Par(0) = y.Par(0) & "Na dan: " & UCdateTemeljnicao.Value & " " & vbCrLf
        End If

        ' Dropping one leading space keeps the other, so par1 reads " and  datumo=…" and can be
        ' appended directly after the closing parenthesis of the WHERE clauses in sestaviRS39.
        par1 = VB.Right(y.Par(1), Len(y.Par(1)) - 1)
        ' Payroll types R and D use their stored description as the heading. Any other type gets
        ' "ZA " plus the month name and year of the chosen date.
        If rsobracun("tip") = "R" Or rsobracun("tip") = "D" Then
            y.Par(0) = y.Par(0) & rsobracun("opis") & vbCrLf
        Else
            y.Par(0) = y.Par(0) & "ZA "
            Select Case Month(datumo)
                Case 1
                    y.Par(0) = y.Par(0) & "JANUAR"
                Case 2
                    y.Par(0) = y.Par(0) & "FEBRUAR"
                Case 3
                    y.Par(0) = y.Par(0) & "MAREC"
                Case 4
                    y.Par(0) = y.Par(0) & "APRIL"
                Case 5
                    y.Par(0) = y.Par(0) & "MAJ"
                Case 6
                    y.Par(0) = y.Par(0) & "JUNIJ"
                Case 7
                    y.Par(0) = y.Par(0) & "JULIJ"
                Case 8
                    y.Par(0) = y.Par(0) & "AVGUST"
                Case 9
                    y.Par(0) = y.Par(0) & "SEPTEMBER"
                Case 10
                    y.Par(0) = y.Par(0) & "OKTOBER"
                Case 11
                    y.Par(0) = y.Par(0) & "NOVEMBER"
                Case 12
                    y.Par(0) = y.Par(0) & "DECEMBER"
            End Select
            ' Str puts a space in front of a positive number, and that space separates the year
            ' from the month name.
            y.Par(0) = y.Par(0) & Str(Year(datumo)) & vbCrLf
        End If
        vbmir.SetHourglass()
        rss1 = New DataView
        rss1.Table = sestaviRS39()
        ' Sorting the view by strm reorders the rows for display without changing the table built
        ' by sestaviRS39.
        rss1.Sort = "strm"
        vbmir.Setnormal()
        If izpis = False Then
            PrenesiPlace(rss1)
        Else
            y.Imeizpisa = "POR_temeljnica"
            y.Rs0 = rss1
            y.sqlpar.Clear()
            y.NapolniParametre(y.sqlpar, TabTemeljnica, True)
            vbmir.ShowForm(y, True, FormWindowState.Normal)

        End If
    End Sub

    ''' <summary>
    ''' dt is a field rather than a local, so the helpers called below can reach the table being
    ''' filled. The same table is returned.
    ''' </summary>
    Public Function sestaviRS39() As DataTable
        sestaviRS39 = Nothing
        Dim bo As String
        dt = New DataTable("TABELA0")
        vbmir.SetHourglass()
        With dt
            .Columns.Add("Zap", System.Type.GetType("System.String"))

            .Columns("Zap").DefaultValue = ""

            .Columns.Add("Sifra", System.Type.GetType("System.String"))

            .Columns("Sifra").DefaultValue = ""

            .Columns.Add("opis", System.Type.GetType("System.String"))

            .Columns("opis").DefaultValue = ""

            .Columns.Add("konto", System.Type.GetType("System.String"))

            .Columns("konto").DefaultValue = ""
            .Columns.Add("strm", System.Type.GetType("System.String"))

            .Columns("strm").DefaultValue = ""

            .Columns.Add("idepa", System.Type.GetType("System.String"))

            .Columns("idepa").DefaultValue = ""

            .Columns.Add("stevdok", System.Type.GetType("System.String"))

            .Columns("stevdok").DefaultValue = ""

            .Columns.Add("Breme", System.Type.GetType("System.Decimal"))

            .Columns("Breme").DefaultValue = 0

            .Columns.Add("Dobro", System.Type.GetType("System.Decimal"))

            .Columns("Dobro").DefaultValue = 0

            .Columns.Add("Datum", Type.GetType("System.DateTime"))

            .Columns("Datum").DefaultValue = Nothing

        End With

        ' A block is written only when its deftem code exists. Code 70 sums negated values and
        ' code 71 sums plain values over the same documents. Each block resets the running totals,
        ' writes one row per order (nalog) and then a totals row.
        If WNDATA.NajdivDR(ocnod, "select * from deftem where sifra='70'", rsttem) Then


            bo = "select -sum(vrednost) as svrednost,max(nalog) as snalog from prometvp inner join vp on prometvp.vp=vp.sifra  where status='O' and (vp='39' or vp='38' ) " & par1 & " group by nalog order by nalog"

            skupbreme = 0
            skupdobro = 0
            mdbknjDT = WNDATA.getdt(ocnod, bo)
            For Each rsnalog As DataRow In mdbknjDT.Rows
                pisi_strm("70", rsnalog)
            Next
            pisi_skupaj("70")
        End If
        If WNDATA.NajdivDR(ocnod, "select * from deftem where sifra='71'", rsttem) Then


            bo = "select sum(vrednost) as svrednost,max(nalog) as snalog from prometvp inner join vp on prometvp.vp=vp.sifra  where status='O' and (vp='39' or vp='38' ) " & par1 & " group by nalog order by nalog"

            skupbreme = 0
            skupdobro = 0
            mdbknjDT = WNDATA.getdt(ocnod, bo)
            For Each rsnalog As DataRow In mdbknjDT.Rows
                pisi_strm("71", rsnalog)
            Next
            pisi_skupaj("71")

        End If
        sestaviRS39 = dt
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        BankartIzpis()
    End Sub
    Public Sub BankartIzpis()
        If IsNothing(UCdateBankeO.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateBankeO.Focus()
            Exit Sub
        End If
        If IsNothing(rsobracun) Then
            If Not najdidatumizplacila(UCdateBankeO.Value, UCdateBankeI) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information, "Opozorilo!")
                UCdateBankeO.Focus()
                Exit Sub
            End If
        End If
        If IsNothing(UCdateBankeI.Value) Then
            MsgBox("Datum izplačila  ni definiran!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateBankeI.Focus()
            Exit Sub
        End If
        ' Val drops anything that is not a leading number. An entry of 7 becomes "007", and
        ' non-numeric text becomes "000".
        Stevilkapaketa.Text = PADL(Val(Stevilkapaketa.Text).ToString.Trim, 3, "0")
        Dim y As Frmotisk
        ' Starting at Yes means a package that does not exist yet is created without asking.
        Dim busy As MsgBoxResult = MsgBoxResult.Yes
        If WNDATA.Najdiv(ocnod, "select  * from bankart where datum=" & WNDATA.sqlDatevalue(ocnod, UCdateBankeI.Value) & " and paket=" & WNDATA.SqlStr(Stevilkapaketa.Text, True)) Then
            busy = MsgBox("Paket: " & Stevilkapaketa.Text & " za datum:" & Format(UCdateBankeI.Value, "dd.MM.yyyy") & " je že kreiran! Želite ponoviti kreiranje?", MsgBoxStyle.YesNoCancel, "Opozorilo")
            If busy = MsgBoxResult.Cancel Then Exit Sub
            ' Yes deletes the existing rows and then recreates them. No keeps the stored rows and
            ' only prints them. Cancel stops before anything changes.
            If busy = MsgBoxResult.Yes Then
                WNDATA.CNexecute(ocnod, "delete * from bankart where datum=" & WNDATA.sqlDatevalue(ocnod, UCdateBankeI.Value) & " and paket=" & WNDATA.SqlStr(Stevilkapaketa.Text, True))
            End If
        End If
        If busy = MsgBoxResult.Yes Then
            Kreiraj_Bankart(UCdateBankeI.Value, Stevilkapaketa.Text)

        End If
        y = New Frmotisk
        y.Par = New Object(3) {}
        y.Par(0) = "Datum izplačila: " & UCdateBankeI.Text & " Paket: " & Stevilkapaketa.Text
        ' The filter limits the report to the chosen payment date and package number, with the
        ' package quoted by SqlStr.
        y.Par(1) = "& bankart.datum=" & WNDATA.sqlDatevalue(ocnod, UCdateBankeI.Value) & " and bankart.paket=" & WNDATA.SqlStr(Stevilkapaketa.Text, True)
        y.Imeizpisa = "POR_bankart"
        ' The form is saved before the report form is shown.
        vbmir.Shrani_formo(Me)

        vbmir.ShowForm(y, True, FormWindowState.Normal)
    End Sub
End Class
