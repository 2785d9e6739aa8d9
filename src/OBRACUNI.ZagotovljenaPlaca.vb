' Tops up an employee's pay to a minimum amount for the current calculation date. It deletes any
' earlier row for the minimum-pay type, sums the employee's status 'O' values for that date, and
' compares the sum with the record's mp, optionally scaled by attendance hours over 40. A positive
' shortfall is split into a paid part at rstmin's percent and an unpaid rest, stored as a new row,
' and the paid part is added to mbrutoosnova.
Option Strict Off
Option Explicit On

Imports WNBaza.WNIB
Imports WNBaza.WNBO
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    '--- izračun minimalno zagotovljene plače ----------------------

    Private Sub obrac_MIN(ByVal rsdel As DataRowView)
        'zagotovljena minimalna plača
        Dim znesek, neto, neizplacano, razlika As Decimal
        ' Stays 1 (full mp) unless an attendance group is set and proportional mode is on.
        Dim faktor_prisotnosti As Decimal = 1
        Dim sqlstr As String
        znesek = 0 : razlika = 0

        'minimalna plača
        WNDATA.CNexecute(WNDATA.ocnod, "delete * from prometvp where delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "' and datumo=" & _
                      WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and vp='" & Replace(vbMir.Fnc(rstmin("sifra")), "'", "''") & "'")

        ' The delete above keeps a previous row of this type out of this sum.
        sqlstr = "Select sum(vrednost) as bruto from prometvp where status ='O' and delavec='" & Replace(rsdel("oznaka") & "", "'", "''") & "' and datumo=" & _
          WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))

        If WNDATA.Najdiv(WNDATA.ocnod, sqlstr, znesek) Then

            'v primeru odsotnosti delavca pri delodajalcu s skupino delovnega časa,
            'le ta pa se obračunava v vrednostih manjših od 40 ur, le te ne vstopajo v obračun izplačila
            'fiksne razlike, ampak se obračunajo proporcionalno
            '--------------------------------------------------------------------------------

            If vbMir.Fnc(rsdel("skupina_prisotnost")) > " " And razlika_po_delezu = True Then

                ' A group of "32" gives 32/40 = 0.8.
                faktor_prisotnosti = Val(vbMir.Fnc(rsdel("skupina_prisotnost"))) / 40
            End If

            ' With mp 1000, factor 0.8 and sum 700, razlika is 800 - 700 = 100.
            razlika = vbMir.Round(TABELABindingSource.Current("mp") * faktor_prisotnosti, 2) - znesek
        End If

        ' No row is written when nothing was summed or pay already meets the minimum.
        If znesek > 0 And razlika > 0 Then
            ' With procent 80 and razlika 100, neto is 80 and neizplacano is 20.
            neto = vbMir.Round(razlika * vbMir.Fn(rstmin("procent")) / 100, decmest)
            neizplacano = razlika - neto

            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", _
                          New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "vrednost", "neizplacano", "status", _
                          "tipobracuna", "sk_prisp", "sk_za_doh", "osnova", "vredtock", "tock", "urna", "uporabnik", "datum_spremembe"}, _
                          New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), _
                          vbMir.Fnc(rsdel("strm")), vbMir.Fnc(rstmin("sifra")), vbMir.Fn(rstmin("procent")), _
                          0, neto, neizplacano, "O", TABELABindingSource.Current("TIP"), vbMir.Fnc(rstmin("SK_PRISP")), vbMir.Fnc(rstmin("sk_za_doh")), _
                          razlika, 0, 0, 0, vbMir.m_userlog, Now()})

            ' The paid part is added to the shared gross base.
            mbrutoosnova = mbrutoosnova + neto

        End If

    End Sub

End Class
