' Computes average hourly rate figures for one employee, passed in as a DataRowView, and stores
' them in the form-level fields pretmes, pretmesd, pretmesp, pretmespn and PretmesPF. In
' public-sector mode (JEjavnauprava) it builds a pay base from the employee's active workplace
' rows, weights it by points, adds allowances and sets only pretmespn. Otherwise it sums closed
' turnover rows for the date in zadnji, classifies each by its VP record, and divides the summed
' amounts by the summed hours. zadnji must be assigned before the call.
Imports System.Data.SqlClient
Imports ct = System.Threading
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period date used by the non-public-sector branch to select prometvp rows and the datumobr
    ''' row.
    ''' </summary>
    Dim zadnji As Date

    Private Sub izrac_pretmes_JU(ByVal rsdel As DataRowView)

        Dim strsql As String
        Dim rsump, rsdelproc, rsprometvp As DataTable
        Dim rvp As DataRow
        Dim osnovau, osnovaj As Decimal

        Dim utezikupaj As Decimal = 0
        Dim utezidr As Decimal = 0

        Dim utezi, uteziF, uteziFP, pretmesPJ As Decimal
        Dim pppm As Decimal
        Dim vpvred, uteziS As Decimal
        Dim sp As Decimal
        Dim pretmespk As Decimal
        Dim utezimbo As Decimal

        osnovau = 0
        osnovaj = 0
        utezi = 0
        utezikupaj = 0
        uteziF = 0
        utezimbo = 0
        uteziS = 0
        vpvred = 0
        uteziFP = 0
        pppm = 0
        pretmespk = 0
        sp = 0
        rvp = Nothing
        ' Outputs are reset so that a branch that skips a division leaves zero rather than the
        ' previous employee's value.
        pretmes = 0
        pretmesd = 0
        pretmesp = 0
        pretmespn = 0
        PretmesPF = 0

        If JEjavnauprava Then
            strsql = "select * from deldelmesto where delavec=@delavec and aktivno<>0 "
            rsump = WNDATA.getdt(ocnod, strsql, Sqlpar(strsql, rsdel("oznaka")))

            For Each rr As DataRow In rsump.Rows
                ' Rows with jerazlika set, or employees with javnadela, deduct delezrazlike
                ' percent of the gap between basic and converted pay; e.g. 1000 and 900 at 50
                ' gives 50. Other rows deduct zmanjsanjeprocent of basic pay.
                If Fnb(rsdel("javnadela")) Or rr("jerazlika") Then
                    utezidr = Round(Fn(TABELABindingSource.Current("delezrazlike")) / 100 * (Fn(rr("placaosnovna")) - Fn(rr("placaprevedena"))), 2)
                Else
                    utezidr = Round(Fn(rr("zmanjsanjeprocent")) / 100 * Fn(rr("placaosnovna")), 2)
                End If
                ' osnovaj sums the reduced pay over all assignments, while utezi sums mbod scaled
                ' by each assignment's delez percent.
                osnovaj = osnovaj + (Fn(rr("placaosnovna")) - utezidr)
                'prebrojava uteži FU
                utezi = utezi + Round(Fn(TABELABindingSource.Current("mbod")) * Fn(rr("delez")) / 100, 2)
            Next
            'ostali dodatki
            If utezi > 0 Then
                ' sp is the percentage on this period's M-type turnover row; it raises osnovaj by
                ' sp percent in the final formula.
                strsql = "Select prometvp.procent from prometvp left outer join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and vp.ure_proc='M'"
                WNDATA.Najdiv(ocnod, strsql, Sqlpar(strsql, rsdel("oznaka"), TABELABindingSource.Current("datumo")), sp)
                strsql = "Select delproc.* from delproc left outer join vp on delproc.vp=vp.sifra where delavec=@delavec and vp.osnova=true"
                rsdelproc = WNDATA.getdt(ocnod, strsql, Sqlpar(strsql, rsdel("oznaka")))
                For Each rsproc As DataRow In rsdelproc.Rows
                    ' M and F rows multiply hours by percent, by koeftednov or koeftednovfix, and
                    ' by the per-point base osnovaj/utezi. Other rows take a fixed vrednost, else
                    ' hours by percent by tock, else hours by percent by the base. The utezi > 0
                    ' guard keeps these divisions from failing.
                    If Fnc(rsproc("nacin")) = "M" Then
                        pretmesPJ = Round(Fn(rsproc("ur")) * (Fn(rsproc("procent")) / 100) * TABELABindingSource.Current("koeftednov") * (osnovaj / utezi), 2)

                    ElseIf Fnc(rsproc("nacin")) = "F" Then
                        pretmesPJ = Round(Fn(rsproc("ur")) * (Fn(rsproc("procent")) / 100) * TABELABindingSource.Current("koeftednovfix") * (osnovaj / utezi), 2)

                    Else
                        If Fn(rsproc("vrednost")) <> 0 Then
                            pretmesPJ = Fn(rsproc("vrednost"))

                        ElseIf Fn(rsproc("tock")) <> 0 Then
                            pretmesPJ = Round(Fn(rsproc("ur")) * (Fn(rsproc("procent")) / 100) * Fn(rsproc("tock")), 2)

                        Else
                            pretmesPJ = Round(Fn(rsproc("ur")) * (Fn(rsproc("procent")) / 100) * (osnovaj / utezi), 2)
                        End If
                    End If

                    pretmespk = pretmespk + pretmesPJ

                Next

                ' e.g. osnovaj 1000, sp 10, pretmespk 50, utezi 100 gives (1000+100+50)/100 =
                ' 11.5, rounded to mdec decimals.
                pretmespn = Round(((osnovaj + osnovaj * sp / 100 + pretmespk) / utezi), mdec)

            End If

        Else

            ' Only closed rows (status O) for zadnji that carry an amount or hours are read.
            strsql = "Select * from prometvp where delavec=@delavec and datumo=" & WNDATA.sqlDatevalue(ocnod, zadnji) & " and status='O' and (vrednost<>0 or ur<>0) "
            rsprometvp = WNDATA.getdt(ocnod, strsql, Sqlpar(strsql, rsdel("OZNAKA")))
            If Not IsNothing(rsprometvp) Then
                For Each rsproc As DataRow In rsprometvp.Rows

                    If WNDATA.NajdivDR(ocnod, "select * from VP where sifra='" & rsproc("vp") & "'", rvp) Then
                        ' Base rows add their amount to osnovau, but their hours and norm hours
                        ' count only when TIP is not D. D amounts therefore raise the numerator
                        ' without adding hours.
                        If Fnb(rvp("osnova")) Then
                            osnovau = osnovau + rsproc("vrednost")
                            If Not Fnc(rvp("TIP")) = "D" Then
                                utezikupaj = utezikupaj + Fn(rsproc("ur"))
                                utezimbo = utezimbo + Fn(rsproc("normaur"))
                            End If
                        End If
                        ' R-type rows not marked N feed pretmes. D-type amounts are added on top
                        ' only for pretmesd.
                        If Fnc(rvp("TIP")) = "R" And Not Fnc(rvp("ure_proc")) = "N" Then  'samo za splošne regrese koji se ne primerjaja v leta
                            uteziS = uteziS + Fn(rsproc("ur"))
                            vpvred = vpvred + Fn(rsproc("vrednost"))
                        ElseIf Fnc(rvp("TIP")) = "D" Then
                            uteziF = uteziF + rsproc("vrednost")
                        End If
                    End If
                Next

                ' Each average is computed only when its divisor is positive and otherwise stays
                ' zero.
                If uteziS > 0 Then
                    pretmes = Round(vpvred / uteziS, mdec)
                    pretmesd = Round((vpvred + uteziF) / uteziS, mdec)
                End If

                WNDATA.Najdiv(ocnod, "select pppm from datumobr where datumo=" & WNDATA.sqlDatevalue(ocnod, zadnji), uteziFP)
                pppm = Fn(TABELABindingSource.Current("pppm"))

                If utezikupaj > 0 And pppm > 0 And uteziFP > 0 Then
                    ' Hours are rescaled by uteziFP from datumobr and the form's pppm; e.g.
                    ' osnovau 2000, utezikupaj 160, uteziFP 160, pppm 168 gives 2000/168 ≈ 11.90.
                    PretmesPF = Round(osnovau / ((utezikupaj / uteziFP) * pppm), mdec)
                End If
                If utezikupaj > 0 Then
                    pretmesp = Round(osnovau / utezikupaj, mdec)
                End If
                If utezimbo > 0 Then
                    pretmespn = Round(osnovau / utezimbo, mdec)
                End If

            End If
        End If

    End Sub


End Class
