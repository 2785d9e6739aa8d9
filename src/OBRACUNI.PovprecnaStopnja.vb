' Computes an employee's income tax on a payroll base at a rate derived from tax rows already
' stored in prometp, then stores the result as a new row. It also totals withheld supplements from
' prometd. obrac_pop_davka reads the method and date from the current TABELABindingSource row and
' updates the shared modtosnova and mdohodnina. When no earlier base exists, it hands the work to
' obracunaj_davek.
Imports VB = Microsoft.VisualBasic
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date used by both prometp queries to pick the year, or the exact date, of earlier tax rows.
    ''' </summary>
    Private povezani As Date


    Private Sub obrac_pop_davka(ByVal rsdel As DataRowView, ByVal mosnova As Decimal)
        Dim skupno_stev As Decimal
        Dim mesecnaosnova As Decimal
        Dim b As Decimal, c As Decimal
        Dim conn As String, rdohodnina As DataRow = Nothing
        Dim rr As Boolean, med As Decimal

        ' A zero or negative base produces no tax and no row.
        If mosnova <= 0 Then Exit Sub
        ' Method S pools all earlier sifra 99 rows of the year, except types A and R, and counts
        ' them; other methods use only rows of that exact date and count them as one.
        If TABELABindingSource.Current("nacindoh") = "S" Then
            conn = "Select sum(osnova) as osnova, sum(vrednost) as vrednost, count(*) as stevilo from prometp where delavec='" & rsdel("oznaka") & "' and year(datumo)=year(" & sqlDatevalue(ocnod, povezani) & ") and sifra='99' and tipobracuna<>'A' and tipobracuna<>'R'"
        Else
            conn = "Select sum(osnova) as osnova, sum(vrednost) as vrednost, 1 as stevilo from prometp where delavec='" & rsdel("oznaka") & "' and datumo=" & sqlDatevalue(ocnod, povezani) & " and sifra='99' and tipobracuna<>'A'"
        End If
        ' If no row comes back, nothing is computed or inserted.
        rr = NajdivDR(ocnod, conn, rdohodnina)

        'vse za rdohodnina
        If rr Then
            ' With no earlier base, obracunaj_davek computes the full tax instead.
            If IsDBNull(rdohodnina.Item("osnova")) OrElse Fn(rdohodnina.Item("osnova")) = 0 Then
                'izracun popolne davcne osnove za obracun davka
                obracunaj_davek(rsdel, mosnova, 0)
                Exit Sub
            End If

            If Fn(rdohodnina.Item("stevilo")) > 0 Then
                skupno_stev = rdohodnina.Item("stevilo")
            Else
                skupno_stev = 1
            End If

            ' Averages the earlier base per row and adds a twelfth of the new base, e.g. 2000 over
            ' 2 rows plus 1200 new gives 1000 + 100 = 1100.
            mesecnaosnova = Fn(rdohodnina.Item("osnova")) / skupno_stev + mosnova / 12
            'izracun davka po lestvici
            b = po_lestvici(mesecnaosnova)

            If TABELABindingSource.Current("nacindoh") = "P" Then
                'izracun povprecne stopnje
                med = Round(b / mesecnaosnova, 8)
            ElseIf TABELABindingSource.Current("nacindoh") = "S" Then
                ' Same average rate as P, but held between 16% and 41%.
                med = Round(b / mesecnaosnova, 8)
                'preveri najnizjo in najvisjo stopnjo obdavcitve
                If CDbl(med) > 0.41 Then
                    med = 0.41D
                End If
                If CDbl(med) < 0.16 Then
                    med = 0.16D
                End If
            Else
                'izracun splosne slabsalne stopnje
                If mesecnaosnova - Fn(rdohodnina.Item("osnova")) > 0 And b - Fn(rdohodnina.Item("vrednost")) > 0 Then
                    ' Marginal rate: the extra scale tax over the base beyond what was already
                    ' taxed, capped at 41%.
                    med = Round((b - Fn(rdohodnina.Item("vrednost"))) / (mesecnaosnova - Fn(rdohodnina.Item("osnova"))), 8)
                    If CDbl(med) > 0.41 Then
                        med = 0.41D
                    End If
                Else
                    ' If either difference is not positive, the rate is zero here and is then
                    ' raised to the 16% floor.
                    med = 0
                End If
                If CDbl(med) < 0.16 Then
                    med = 0.16D
                End If
            End If

            'davek se sedaj obracuna na osnovi
            b = Round(med * mosnova, decmest)

            ' The tax lowers the shared net base and becomes the current tax amount.
            modtosnova = modtosnova - b
            mdohodnina = b

            'stopnja za potrebe evid TOM
            c = Round(b / mosnova * 100, decmest)
            ' Stores the tax as a sifra 99 row, with c as a percent of the base, e.g. 240 on 1200
            ' gives 20.
            INSERTDR(ocnod, "prometp", New String() {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", "neplacano", "status", "osnova", "sk_za_doh", "olajsava", "Tip", "Tipobracuna", "sk_prisp", "uporabnik", "datum_spremembe", "nacinizracuna", "olajsavasplosna", "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), Fnc(rsdel("strm")), "99", c, b, 0, "O", mosnova, old_sk_zadoh, 0, "5", TABELABindingSource.Current("tip"), "01", m_userlog, Now, "2", 0, 0, 0, ""})
        End If
    End Sub

    ''' <summary>
    ''' Returns the sum of prometd values for the employee on the current calculation date, or 0
    ''' when odtegnjenidodatki is blank.
    ''' </summary>
    Private Function pristejdodatke(ByVal rsodtegdel As DataRow) As Decimal
        Dim conn As String
        Dim stev As Decimal


        stev = 0
        If Fnc(rsodtegdel("odtegnjenidodatki")) > " " Then
            Dim i As String = Fnc(rsodtegdel("odtegnjenidodatki")), wherestr As String = " ", sifrastr As String

            ' A leading asterisk means all codes; otherwise each listed code is ORed into one
            ' parenthesised sifra filter.
            If VB.Left(i, 1) <> "*" Then
                wherestr &= " and ("
                sifrastr = ""
                Dim k As Integer = 0
                ' The loop ends only once BESEDA has emptied i.
                Do While i <> ""
                    sifrastr = BESEDA(i)
                    If k > 0 Then
                        wherestr &= " OR "
                    End If
                    wherestr &= " sifra=" & SqlStr(sifrastr, True)
                    k += 1
                Loop
                wherestr &= " )"
            End If
            conn = " select sum(VREDNOST) from prometd where delavec=" & SqlStr(rsodtegdel.Item("DELAVEC"), True) & " AND DATUMO=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo")) & wherestr
            Najdiv(ocnod, conn, stev)
        End If

        pristejdodatke = stev
    End Function


End Class
