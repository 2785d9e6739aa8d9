' Computes monthly amounts for a worker's vzdrzevani rows and loads pension settings into
' class-level fields. obrac_VDC reads the worker's vzdrzevani rows. It prices each active row from
' a yearly olajsave amount divided by twelve, rounded to decmest places, and inserts one prometvdc
' row for date Pdatumo. citaj_skupne_podatke_pok copies odpk values into fields such as
' procpodjetja, minimum and maksimum, and sets two flags.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Sub obrac_VDC(ByVal rsdel As DataRowView, _
                  ByVal Pdatumo As Date)


        Dim lastda As DataTable = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar("select * from vzdrzevani where delavec=@delavec order by oznaka,datumR ", rsdel("oznaka")))
        Dim vz As Integer = 0
        Dim datumotu As Date = Pdatumo
        ' A row is active when it has no konec value, or when konec falls on or after Pdatumo.
        ' Rows whose konec lies before Pdatumo are skipped.
        For Each row As Object In lastda.Rows

            If WNDATA.Jefield(row.table, "konec") AndAlso Not vbmir.IsnullE(row("konec")) Then
                datumotu = row("konec")
            Else
                datumotu = Pdatumo
            End If

            If Pdatumo <= datumotu Then
                Dim stm As Decimal = 0
                Dim letor As Integer = 0
                ' If datumr can't be read as a date, letor stays 0 and the row is still written.
                Try
                    letor = Year(row("datumr"))
                Catch ex As Exception

                End Try
                If Strings.Left(vbmir.Fnc(row("oznaka")), 1) = "A" Or Strings.Left(vbmir.Fnc(row("oznaka")), 1) = "B" Then
                    ' vz counts only A and B rows, in the query's oznaka order, so A rows come
                    ' first. The second such row gets the D2 supplement, the third gets D3, and so
                    ' on.
                    vz += 1

                    ' -- letni znesek

                    Dim oznaka As String = Strings.Left(vbmir.Fnc(row("oznaka")), 1) & "0"
                    ' Code A5 is priced at B0 instead of A0.
                    If vbmir.Fnc(row("oznaka")) = "A5" Then oznaka = "B0"

                    WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", oznaka), stm)
                    stm = vbmir.Round(stm / 12, decmest)


                    If vz > 1 Then
                        Dim od As Decimal = 0
                        ' For vz from 2 to 5, the supplement is Dvz/12. From 6 up, it is D5/12
                        ' plus (vz-5) times D6/12, so the seventh row adds D5/12 plus two times
                        ' D6/12.
                        If vz < 6 Then
                            If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", "D" & vz), od) Then
                                od = vbmir.Round(od / 12, decmest)
                                stm += od
                            End If

                        Else
                            If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", "D" & 5), od) Then
                                od = vbmir.Round(od / 12, decmest)
                                stm += od
                            End If

                            If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", "D" & 6), od) Then
                                od = vbmir.Round(od / 12, decmest)
                                stm += (vz - 5) * od

                            End If

                        End If
                    End If
                Else
                    ' Any other oznaka is priced at A0/12, gets no supplement and does not raise
                    ' vz.
                    WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", "A0"), stm)
                    stm = vbmir.Round(stm / 12, decmest)
                End If

                WNDATA.INSERTDR(WNDATA.ocnod, _
                                "prometvdc", _
                                New String() {"datumo", "delavec", "davcna", "ime", "priimek", "oznaka", "letor", "Znesek"}, _
                                New Object() {Pdatumo, rsdel("oznaka"), _
                                row("davcna"), row("ime"), row("priimek"), row("oznaka"), letor, stm} _
                                )

            End If
        Next


    End Sub

    Sub citaj_skupne_podatke_pok()
        'SKUPNI PODATKI ZA POKOJNINE

        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='01'", mznesekpodjetja)
        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='02'", procpodjetja)
        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='10'", minimum)
        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='11'", maksimum)
        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='13'", bmaxproc)
        WNDATA.Najdiv(WNDATA.ocnod, "select vrednost from odpk where sifra='20'", procprisp)
        ' If code 30 is missing, vppok falls back to "xx".
        If Not WNDATA.Najdiv(WNDATA.ocnod, "select opisnipodatek from odpk where sifra='30'", vppok) Then vppok = "xx"

        ' For codes 60 and 61, only the presence of the row matters, not its value.
        If WNDATA.Najdiv(WNDATA.ocnod, "select sifra from odpk where sifra='60'") Then
            nizajbruto = True
        Else
            nizajbruto = False
        End If
        If WNDATA.Najdiv(WNDATA.ocnod, "select sifra from odpk where sifra='61'") Then
            netojebruto = True
        Else
            netojebruto = False
        End If
    End Sub
End Class
