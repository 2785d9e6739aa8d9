Imports system.Data.OleDb
Imports CYTELIO.vbmir
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Date filter text shared by the report builders; izpis39 fills it with a clause that begins
    ''' with " and", so it must be set before either builder runs.
    ''' </summary>
    Private par1 As String
    ''' <summary>
    ''' Scratch result of the grouping query, reused by both builders; each call overwrites what the
    ''' previous one left.
    ''' </summary>
    Private mdbknjDT As DataTable
    ''' <summary>
    ''' Builds the refund table. It takes one row for each employee and pay type in the par1 period
    ''' whose pay type has TIP "F" and whose employee and pay type are both found. Each row holds
    ''' the hours, the paid plus unpaid amount, the contributions at the summed percentage and the
    ''' contributions up to the minimum wage. Groups that fail either lookup, or whose pay type is
    ''' not "F", add no row.
    ''' </summary>
    Public Function sestaviRSZZZS() As DataTable
        Dim sTK As String
        Dim rtr, tr, novaVrstica As DataRow, skp As Decimal
        Dim vred, fururemin, UURA, prisp, ppppm As Decimal
        Dim rsRtr As DataRow = Nothing
        ' Keeps the missing-fund warning to a single message per call instead of one per row.
        Dim opozoriloPrikazano As Boolean = False
        sestaviRSZZZS = New DataTable("TABELA0")
        novaVrstica = Nothing
        SetHourglass()
        With sestaviRSZZZS
            .Columns.Add("datumo", System.Type.GetType("System.DateTime"))
            .Columns("datumo").DefaultValue = Nothing
            .Columns.Add("delavec", System.Type.GetType("System.String"))
            .Columns("delavec").DefaultValue = ""
            .Columns.Add("davcna", System.Type.GetType("System.String"))
            .Columns("davcna").DefaultValue = ""
            .Columns.Add("priimek", System.Type.GetType("System.String"))
            .Columns("priimek").DefaultValue = ""
            .Columns.Add("vp", System.Type.GetType("System.String"))
            .Columns("vp").DefaultValue = ""
            .Columns.Add("opisvp", System.Type.GetType("System.String"))
            .Columns("opisvp").DefaultValue = ""
            .Columns.Add("ure", System.Type.GetType("System.Decimal"))
            .Columns("ure").DefaultValue = 0
            .Columns.Add("vrednost", System.Type.GetType("System.Decimal"))
            .Columns("vrednost").DefaultValue = 0
            .Columns.Add("prispevki", System.Type.GetType("System.Decimal"))
            .Columns("prispevki").DefaultValue = 0
            .Columns.Add("prispmin", System.Type.GetType("System.Decimal"))
            .Columns("prispmin").DefaultValue = 0

            ' Grouped by delavec and vp, so max(vp) and max(delavec) only return the group keys,
            ' while max(datumo) gives the latest calculation date in the group.
            sTK = "select max(vp) as vp,max(datumo) as datumo, sum(ur) as ur, max(delavec) as delavec, sum(vrednost) as vrednost, sum(neizplacano) as neizplacano  from prometvp where " & par1 & " group by delavec,vp"
            mdbknjDT = WNDATA.getdt(WNDATA.ocnod, sTK)
            For Each rtr In mdbknjDT.Rows
                rsRtr = Nothing
                tr = Nothing

                ' VB's And does not short-circuit, so both lookups always run. Quotes are doubled
                ' so an apostrophe in a code cannot end the SQL literal early.
                If WNDATA.NajdivDR(WNDATA.ocnod, "select oznaka, davcna,priimek, ime, ben from sifzaposleni where oznaka='" & Replace(rtr.Item("DELAVEC") & "", "'", "''") & "'", rsRtr) And WNDATA.NajdivDR(WNDATA.ocnod, "select * from vp where sifra='" & Replace(rtr.Item("vp") & "", "'", "''") & "'", tr) Then
                    If tr("TIP") = "F" Then
                        If rsRtr("ben") Then
                            ' Employees with ben set get every type 2 and 4 contribution. Others
                            ' skip those marked ben 'D'.
                            sTK = "select sum(prisp.procent) from sk_prisp inner join prisp on sk_prisp.sifra_p=prisp.sifra  where (prisp.tip='2' or prisp.tip='4') and sk_prisp.sifra='" & Replace(tr("sk_prisp") & "", "'", "''") & "'"
                        Else
                            sTK = "select sum(prisp.procent) from sk_prisp inner join prisp on sk_prisp.sifra_p=prisp.sifra  where (prisp.tip='2' or prisp.tip='4') and prisp.ben<>'D' and sk_prisp.sifra='" & Replace(tr("sk_prisp") & "", "'", "''") & "'"
                        End If
                        WNDATA.Najdiv(WNDATA.ocnod, sTK, skp)
                        ' Reads vred and fururemin from this employee's prometp rows of sk_prisp
                        ' 07 and type 2 in the same period; both are used only when fururemin is
                        ' positive.
                        sTK = "select max(sk_prisp),sum(vrednost) as vrednost, min(osnova) as celarazlikadomin from prometp  where sk_prisp='07' and tip='2' and delavec='" & Replace(rtr.Item("DELAVEC") & "", "'", "''") & "' and " & par1
                        WNDATA.Najdiv(WNDATA.ocnod, sTK, vred, fururemin)
                        novaVrstica = sestaviRSZZZS.NewRow
                        ' The row is added to the table first and then filled; any column left
                        ' unset keeps its default of "" or 0.
                        sestaviRSZZZS.Rows.Add(novaVrstica)
                        novaVrstica.Item("DELAVEC") = Fnc(rtr("DELAVEC"))
                        novaVrstica.Item("davcna") = Fnc(rsRtr("davcna"))
                        novaVrstica.Item("priimek") = Fnc(rsRtr("priimek")) & " " & Fnc(rsRtr("ime"))
                        novaVrstica.Item("vp") = Fnc(rtr("vp"))
                        novaVrstica.Item("opisvp") = Strings.Left(Fnc(tr("Naziv")), 30)
                        novaVrstica.Item("ure") = Fn(rtr("ur"))
                        ' Unpaid amounts are included here, so the contributions and the hourly
                        ' rate below are based on the full amount.
                        novaVrstica.Item("vrednost") = Fn(rtr("vrednost")) + Fn(rtr("neizplacano"))
                        ' skp is a percentage of the paid plus unpaid amount. Example: 22 on 1000
                        ' gives 220.
                        novaVrstica.Item("prispevki") = skp * (Fn(rtr("vrednost")) + Fn(rtr("neizplacano"))) / 100
                        novaVrstica.Item("datumo") = rtr("datumo")
                        ' When fururemin is zero or negative, prispmin becomes 0, which also keeps
                        ' the division by fururemin further down from running.
                        If fururemin > 0 Then
                            If Fn(rsobracun("pppm")) > 0 And Fn(rsobracun("mp")) > 0 Then
                                ' Hourly rate is mp divided by pppm. Example: 1000 / 160 gives
                                ' 6.25.
                                ppppm = Round(Fn(rsobracun("mp")) / Fn(rsobracun("pppm")), 2)
                            Else
                                ' With ppppm at 0, the UURA < ppppm test can never hold, so no
                                ' hourly shortfall is computed.
                                ppppm = 0
                                If Not opozoriloPrikazano Then
                                    MsgBox("Pri obračunu ni vnešen fond ur ali višina razlike do minimalne plače - prispevki do min.plače od refundacij ne bodo prikazani!", MsgBoxStyle.Information, "Opozorilo")
                                    opozoriloPrikazano = True
                                End If
                            End If

                            prisp = 0
                            ' Zero hours would divide by zero, so such rows keep prisp at 0.
                            If Fn(novaVrstica.Item("ure")) > 0 Then
                                UURA = Round(Fn(novaVrstica.Item("vrednost")) / Fn(novaVrstica.Item("ure")), 4)
                                ' Shortfall example: with ppppm 6.25, vrednost 800 and ure 160,
                                ' UURA is 5.00, so prisp = (6.25 - 5.00) * 160 = 200.
                                If UURA < ppppm Then
                                    prisp = Round(((ppppm - UURA) * Fn(novaVrstica.Item("ure"))), 2)
                                End If
                            End If
                            ' A computed amount above fururemin, or within 0.5 of it, is capped to
                            ' fururemin, so the full vred is used.
                            If prisp > fururemin Or Math.Abs(fururemin - prisp) < 0.5 Then
                                prisp = fururemin
                            End If

                            ' prispmin is vred scaled by the share of fururemin that the shortfall
                            ' covers. Example: vred 44, prisp 200 and fururemin 400 give 44 * 0.5
                            ' = 22.
                            novaVrstica("prispmin") = vred * (prisp / fururemin)
                        Else
                            novaVrstica("prispmin") = 0
                        End If
                        ' Ends the edit on a row that is already in the table, so the values set
                        ' above stay in place.
                        novaVrstica.EndEdit()
                    End If
                End If
            Next


        End With

    End Function

End Class 'IzpisiOD
