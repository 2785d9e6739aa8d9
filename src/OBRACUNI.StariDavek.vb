' Works out a worker's monthly income tax under the pre-2014 rules and posts it as a payroll line.
' Tax reliefs are applied only when the current row's nacindoh is "L"; each relief is a yearly
' olajsave amount divided by 12. The relief-reduced base is then taxed in one of three ways:
' partly averaged when mpovposnova is set and smaller than the base, at the worker's fixed
' stopnjadohodnine rate, or by the po_lestvici scale. The result lowers the shared modtosnova, is
' stored in mdohodnina and is inserted into prometp.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub OLDobracunaj_davek_PRED2014(ByVal rsdel As DataRowView, ByVal mosnova As Decimal, ByVal mpovposnova As Decimal)
        Dim olajsavasplosna As Decimal
        Dim olajsavapovecana As Decimal
        Dim molajsava As Decimal
        Dim mkoeficient As Decimal
        Dim mdavek As Decimal
        Dim lprosto As String
        Dim vsotaolaj As Decimal
        Dim mprimananeto As Decimal
        Dim mprimanavsebruto As Decimal
        Dim olznesek As Decimal
        Dim olprocent As Decimal
        Dim mmejaspodnja As Decimal
        Dim mmejazgornja As Decimal
        olajsavasplosna = 0
        olajsavapovecana = 0
        molajsava = 0
        mkoeficient = 0
        mdavek = 0
        vsotaolaj = 0
        mprimananeto = 0
        mprimanavsebruto = 0
        olznesek = 0
        olprocent = 0

        ' Only the "L" income type gets reliefs; any other type is taxed on the full base.
        If TABELABindingSource.Current("nacindoh") = "L" Then
            If Fnc(rsdel("solajsava")) > " " Then
                lprosto = rsdel("solajsava")
                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel("solajsava")), olznesek, olprocent) Then

                    ' For code "09", the row's znesek and procent are used as yearly lower and
                    ' upper income limits, not as a relief. Comparing mbrutoosnova with them picks
                    ' code 02, 03 or 01, whose amount is then looked up.
                    If rsdel("solajsava") = "09" Then
                        mmejaspodnja = Round(Fn(olznesek) / 12, decmest)
                        mmejazgornja = Round(Fn(olprocent) / 12, decmest)

                        If mbrutoosnova <= mmejaspodnja Then
                            lprosto = "02"
                        ElseIf mbrutoosnova <= mmejazgornja Then
                            lprosto = "03"
                        Else
                            lprosto = "01"
                        End If
                        If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", lprosto), olznesek, olprocent) Then
                            vsotaolaj = vsotaolaj + Round(olznesek / 12, decmest)
                            olajsavasplosna = Round(olznesek / 12, decmest)
                        End If
                    Else
                        vsotaolaj = vsotaolaj + Round(olznesek / 12, decmest)
                        olajsavasplosna = Round(olznesek / 12, decmest)
                    End If
                End If
                ' A general relief under code 02 or 03, whether chosen above or entered directly,
                ' is reported as the increased relief instead of the general one.
                If lprosto = "02" Or lprosto = "03" Then
                    olajsavapovecana = olajsavasplosna
                    olajsavasplosna = 0
                End If
            End If
            If Fnc(rsdel("polajsava")) > " " Then
                ' This flag and sumposebnaolajsava are class fields, so other code can read the
                ' special relief after this call.
                soolajsave = True
                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel("polajsava")), olznesek, olprocent) Then
                    vsotaolaj = vsotaolaj + Round(olznesek / 12, decmest)
                    sumposebnaolajsava = Round(olznesek / 12, decmest)
                End If
            End If

            If Fnc(rsdel("oolajsava")) > " " Then
                ' A zero or negative amount is ignored, so nothing is added and molajsava stays 0.
                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel("oolajsava")), olznesek, olprocent) AndAlso olznesek > 0 Then
                    vsotaolaj = vsotaolaj + Round(olznesek / 12, decmest)
                    molajsava = Round(olznesek / 12, decmest)
                End If
            End If

        End If

        ' mosnova is passed ByVal, so the caller's base is unchanged; a base reduced to zero or
        ' less gives no tax and no prometp row.
        mosnova = mosnova - vsotaolaj
        If mosnova > 0 Then

            If mpovposnova > 0 And mosnova > mpovposnova Then

                mdavek = po_lestvici(mosnova - mpovposnova)
                ' The averaging base adds one twelfth of mpovposnova to the regular part; its
                ' scale tax divided by itself gives the rate applied to the full mpovposnova.
                mprimanavsebruto = (mosnova - mpovposnova) + Round(mpovposnova / 12, decmest)
                mprimananeto = po_lestvici(mprimanavsebruto)
                mkoeficient = mprimananeto / mprimanavsebruto

                ' For example, an averaged rate of 0.45 is capped at 0.41, so an mpovposnova of
                ' 1200 adds 492 to the tax.
                If mkoeficient > 41 / 100 Then mkoeficient = 41 / 100 'toliko je bil predpis
                If mkoeficient < 16 / 100 Then mkoeficient = 16 / 100 'toliko je bil predpis


                mdavek = mdavek + Round(mpovposnova * mkoeficient, decmest)
                ' After averaging, the stored coefficient becomes the effective rate as a
                ' percentage of the whole base.
                mkoeficient = Round(mdavek / mosnova * 100, decmest)

            ElseIf Fn(rsdel("stopnjadohodnine")) <> 0 Then
                mdavek = Round(mosnova * Fn(rsdel("stopnjadohodnine")) / 100, decmest)
                mkoeficient = Round(Fn(rsdel("stopnjadohodnine")), decmest)
            Else
                mdavek = po_lestvici(mosnova)
                mkoeficient = Round(mdavek / mosnova * 100, decmest)
            End If

            ' The tax is posted as code "99" with status "O". The relief-reduced base and the
            ' total and split reliefs are stored with it.
            modtosnova = modtosnova - mdavek
            mdohodnina = mdavek

            'insert v del
            WNDATA.INSERTDR(WNDATA.ocnod, "prometp", _
            New String() {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", "neplacano", "status", "osnova", "sk_za_doh", "olajsava", "Tip", "Tipobracuna", "sk_prisp", "uporabnik", "datum_spremembe", "nacinizracuna", "olajsavasplosna", "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, _
            New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), Fnc(rsdel("strm")), "99", mkoeficient, mdavek, 0, "O", mosnova, old_sk_zadoh, _
            vsotaolaj, "5", TABELABindingSource.Current("tip"), "01", m_userlog, Now, "1", olajsavasplosna, olajsavapovecana, molajsava, ""})

        End If

    End Sub
End Class
