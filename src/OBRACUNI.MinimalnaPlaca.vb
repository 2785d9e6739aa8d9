' Computes a top-up entry for one worker so that their gross for the current calculation date
' reaches a base, which is a monthly minimum scaled by hours worked. The single method first
' clears its own earlier entry. It then sums the worker's status 'O' rows in prometvp and derives
' the base from the current TABELABindingSource row. Finally it inserts the difference, split into
' paid and unpaid parts. It relies on class-level rstmin for the entry code, percentage and
' contribution codes, on decmest for rounding, and on mbrutoosnova, which it increases.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub obracun_MIN(ByVal rsdel As DataRowView)

        Dim rsprodVPzaRO As DataRow = Nothing
        Dim mdelmestoVP As String
        Dim mrazlika As Decimal
        Dim mpvkupno As Decimal
        Dim mosnova As Decimal
        Dim mpolo As Decimal
        Dim mureproc As Decimal
        Dim mznesek As Decimal
        Dim mneizplacano As Decimal
        mdelmestoVP = ""
        mznesek = 0
        mneizplacano = 0

        Dim sqlt As String

        ' Removing the earlier top-up first keeps it out of the gross sum below, so a rerun does
        ' not shrink or double the new amount.
        WNDATA.CNexecute(WNDATA.ocnod, "delete * from prometvp where delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and vp='" & Replace(vbmir.Fnc(rstmin("sifra")), "'", "''") & "'") ' pobriši obstoječe vnose

        sqlt = "Select sum(prometvp.vrednost) as bruto,max(del_mesto) as mdel_mesto from prometvp inner join vp on prometvp.vp=vp.sifra where delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "'" _
               & " and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and status='O'"

        WNDATA.NajdivDR(WNDATA.ocnod, sqlt, rsprodVPzaRO)
        mpvkupno = vbmir.Fn(rsprodVPzaRO("bruto"))
        mdelmestoVP = vbmir.Fnc(rsprodVPzaRO("mdel_mesto"))

        rsprodVPzaRO = Nothing
        ' With no positive gross, no top-up is written.
        If mpvkupno > 0 Then
            sqlt = "Select sum(ur) as ur from prometvp inner join vp on prometvp.vp=vp.sifra where delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "'" _
                   & " and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and status='O' and vp.tip<>'D' and vp.bon<>'I' and vp.ure_proc <>'N'"

            WNDATA.NajdivDR(WNDATA.ocnod, sqlt, rsprodVPzaRO)
            mureproc = vbmir.Fn(rsprodVPzaRO("ur"))

            sqlt = "Select sum(prometvp.neizplacano) as bruto,sum(ur) as ur from prometvp inner join vp on prometvp.vp=vp.sifra where delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "'" _
                   & " and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and status='O' and vp.bon='I'"

            WNDATA.NajdivDR(WNDATA.ocnod, sqlt, rsprodVPzaRO)
            mpvkupno = mpvkupno + vbmir.Fn(rsprodVPzaRO("bruto"))
            mureproc = mureproc + vbmir.Fn(rsprodVPzaRO("ur")) ' 16.07.2009

            ' Example: minpokosn 1000 and pppm 160 give 6.25 per hour, so 80 hours give a base of
            ' 500.
            mpolo = 0
            If vbmir.Fn(TABELABindingSource.Current("pppm")) > 0 Then
                mpolo = vbmir.Round(vbmir.Fn(TABELABindingSource.Current("minpokosn")) / TABELABindingSource.Current("pppm"), 8)
            End If
            mosnova = vbmir.Round(mpolo * mureproc, 2)
            ' When the hours equal pppm, minpokosn is used directly, which avoids rounding drift
            ' from the per-hour rate.
            If vbmir.Fn(TABELABindingSource.Current("pppm")) > 0 AndAlso mureproc = TABELABindingSource.Current("pppm") Then
                mosnova = vbmir.Fn(TABELABindingSource.Current("minpokosn"))
            End If

            If mpvkupno < mosnova Then
                mrazlika = mosnova - mpvkupno
                If mrazlika > 0 Then
                    ' With gross 420, base 500 and procent 75, the difference of 80 splits into 60
                    ' paid and 20 unpaid.
                    mznesek = vbmir.Round((mrazlika * vbmir.Fn(rstmin("procent"))) / 100, decmest)
                    mneizplacano = mrazlika - mznesek

                    ' osnova stores the whole difference, while vrednost holds only the paid
                    ' share.
                    WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "vrednost", "neizplacano", "status", "tipobracuna", "sk_prisp", "sk_za_doh", "osnova", "vredtock", "tock", "urna", "del_mesto", "uporabnik", "datum_spremembe"}, New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")), vbmir.Fnc(rstmin("sifra")), vbmir.Fn(rstmin("procent")), 0, mznesek, mneizplacano, "O", TABELABindingSource.Current("TIP"), vbmir.Fnc(rstmin("SK_PRISP")), vbmir.Fnc(rstmin("sk_za_doh")), mrazlika, 0, 0, 0, mdelmestoVP, vbmir.m_userlog, Now()})
                    mbrutoosnova = mbrutoosnova + mznesek

                End If
            End If
        End If


    End Sub

End Class
