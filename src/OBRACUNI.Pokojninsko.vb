' Computes one employee's pension contribution for the current calculation date, split into an
' employer share and an employee share, and stores the result. It sums the employee's open ('O')
' gross entries, takes each share from the employee row or from form-level defaults, then fits
' both under a percentage cap and an absolute maximum while recomputing the reduced gross. The
' change in gross is saved as a prometvp entry and added to mbrutoosnova. Each non-zero share is
' saved as an odpp row marked "P" or "D".
Imports System.Data.OleDb

Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Public Sub izracun_pok(ByVal rsdel As DataRowView)
        Dim brutoosnova As Decimal = 0
        Dim brutoostanek As Decimal = 0
        Dim brutosteva As Decimal = 0
        Dim neto As Decimal = 0
        Dim rspocv As DataRow = Nothing
        Dim mboniz As Boolean

        Dim sk_prisporn As Decimal = 0
        Dim procj As Decimal = 0
        Dim procp As Decimal = 0
        Dim brutop As Decimal = 0
        Dim proc As Decimal = 0

        Dim prispevekosnove As Decimal = 0
        'pokojninsko
        Dim izr As String = ""
        rspocv = Nothing
        ' Najdiv stores the summed value in brutoosnova. Single quotes in the employee code are
        ' doubled so the SQL literal stays valid.
        WNDATA.Najdiv(WNDATA.ocnod, "select sum(vrednost) as vrednost from prometvp where  status='O' and delavec='" & Replace(rsdel!oznaka & "", "'", "''") & "' and datumo=datevalue('" & TABELABindingSource.Current("datumo") & "')", brutoosnova)
        ' A zero basis sets mboniz, which later forces neto to zero, so only an employer row can
        ' be written.
        If brutoosnova = 0 Then
            mboniz = True
        Else
            mboniz = False
        End If
        ' The employer amount is the employee's own fixed value if positive, otherwise the form
        ' default. A percentage of the basis is used only when both are zero: basis 1000 at 3%
        ' gives 30.
        If vbmir.Fn(rsdel!pokznesekp) > 0 Then
            sk_prisporn = vbmir.Fn(rsdel!pokznesekp)
        Else
            sk_prisporn = mznesekpodjetja
        End If
        If sk_prisporn = 0 And procpodjetja > 0 Then
            sk_prisporn = brutoosnova * (procpodjetja / 100)
        End If
        ' brutosteva is the basis plus its contributions. It is the total used when netojebruto is
        ' False.
        prispevekosnove = vbmir.Round(brutoosnova * procprisp / 100, 2)
        brutosteva = brutoosnova + prispevekosnove
        brutoostanek = brutoosnova

        neto = 0
        ' pokzneseks is a combined total from which the employer share is subtracted. A positive
        ' pokznesekd, assigned afterwards, overrides it.
        If vbmir.Fn(rsdel!pokzneseks) > 0 Then
            neto = rsdel!pokzneseks - sk_prisporn
        End If
        If vbmir.Fn(rsdel!pokznesekd) > 0 Then neto = vbmir.Fn(rsdel!pokznesekd)

        procj = vbmir.Fn(rsdel!pokprocentp)
        procp = vbmir.Fn(rsdel!pokprocentd)
        ' With procj 10 and basis 1000, brutoostanek is 900 and neto is 100.
        If procj > 0 Then
            brutoostanek = brutoosnova - vbmir.Round(brutoosnova * (procj / 100), 2)
            neto = brutoosnova - brutoostanek
            If Not netojebruto Then
                neto = neto + prispevekosnove - vbmir.Round(brutoostanek * procprisp / 100, 2)
            End If
        End If
        If mboniz = True Then neto = 0
        Dim kk As Integer = 1
        Dim hi As Boolean = False

        ' kk starts at 1, so the loop runs at most twice. hi marks a settled result, and a cap
        ' that resets hi forces the second pass.
        Do While kk <= 2 And hi = False
            kk = kk + 1
            If neto = 0 And procp = 0 Then  'pokr za ostanek ali nadomescanje
                hi = True
                If brutoostanek > 0 And sk_prisporn > brutoostanek * (bmaxproc / 100) Then
                    sk_prisporn = brutoostanek * (bmaxproc / 100)
                End If
            End If
            If neto > 0 Then
                If neto + sk_prisporn > maksimum Then
                    neto = maksimum - sk_prisporn
                End If
                If netojebruto Then
                    brutoostanek = brutoosnova - neto
                    hi = True
                Else
                    ' Basis 1000, procprisp 10 gives brutosteva 1100. With neto 50, brutoostanek
                    ' is 1050 / 1.1 = 954.55.
                    brutoostanek = (brutosteva - neto) / (1 + procprisp / 100)
                    hi = True
                End If
            End If
            proc = neto + sk_prisporn
            ' If both shares exceed bmaxproc percent of the remaining gross, the percentage path
            ' below takes over at the capped rate.
            If brutoostanek > 0 And proc > brutoostanek * (bmaxproc / 100) Then
                procp = bmaxproc
                hi = False
            End If
            If procp > 0 And hi = False Then
                If procp > bmaxproc Then procp = bmaxproc
                If netojebruto Then
                    hi = True
                    ' Basis 1000, employer 20, procp 5 gives 1020 / 1.05 = 971.43, so neto is
                    ' 28.57 and both shares together equal 5% of 971.43.
                    brutoostanek = (brutoosnova + sk_prisporn) / (1 + procp / 100)
                    neto = (brutoosnova - brutoostanek)
                    If neto < 0 Then
                        brutoostanek = brutoosnova : neto = 0 : procp = 0 : hi = False
                    End If
                Else
                    brutoostanek = (brutosteva + sk_prisporn) / (1 + (procprisp / 100) + (procp / 100))
                    ' If a valid split is impossible, the employee share is dropped and the basis
                    ' is kept.
                    If brutoostanek > brutoosnova Then
                        brutoostanek = brutoosnova : neto = 0 : procp = 0 : hi = False
                    Else
                        neto = brutoostanek * procp / 100 - sk_prisporn
                        hi = True
                    End If
                End If
            End If
            proc = neto + sk_prisporn
            If proc > maksimum Then
                neto = maksimum - sk_prisporn
                ' If the employer amount alone exceeds the maximum, it is clipped to the maximum.
                If neto < 0 Then neto = 0 : sk_prisporn = maksimum
                hi = False
            End If
            If proc < minimum Then
                MsgBox("Zaposleni " + rsdel!oznaka + " ne doseže minimuma!", , "NAPAKA!")
            End If
            ' brutop is normally negative, the amount by which gross is reduced.
            brutop = Math.Round(brutoostanek - brutoosnova, 2)
        Loop
        If hi = False Then
            MsgBox("Za zaposlenega " + rsdel!oznaka + " obračun ni popolnoma uspel, preveri!", , "NAPAKA!")
        End If
        ' The entry is written only if a wage type is configured and its vp row exists, because
        ' rspocv supplies percentage and flags.
        If brutop <> 0 And vppok > "0" AndAlso WNDATA.NajdivDR(WNDATA.ocnod, "select * from vp where sifra='" & Replace(vppok, "'", "''") & "'", rspocv) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "vrednost", "neizplacano", "status", "tipobracuna", "sk_prisp", "sk_za_doh", "osnova", "vredtock", "tock", "urna", "uporabnik", "datum_spremembe"}, _
                New Object() {rsdel!oznaka, TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel!strm), vppok, vbmir.Fn(rspocv.Item("procent")), 0, brutop, 0, "O", TABELABindingSource.Current("TIP"), vbmir.Fnc(rspocv.Item("SK_PRISP")), vbmir.Fnc(rspocv.Item("sk_za_doh")), brutop, 0, 0, 0, vbmir.m_userlog, Now()})
            mbrutoosnova = mbrutoosnova + brutop
        End If
        If sk_prisporn > 0 Then
            WNDATA.INSERTDR(WNDATA.ocnod, "odpp", New String() {"delavec", "datum", "nalog", "znesek", "placnik", "b1", "b2", "uporabnik", "datum_spremembe"}, _
                New Object() {rsdel!oznaka, TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel!strm), vbmir.Round(sk_prisporn, 2), "P", brutoosnova, vbmir.Round(brutoostanek, 2), vbmir.m_userlog, Now()})
        End If
        If neto > 0 Then
            'dodano 2.9.2015
            WNDATA.INSERTDR(WNDATA.ocnod, "odpp", New String() {"delavec", "datum", "nalog", "znesek", "placnik", "b1", "b2", "uporabnik", "datum_spremembe"}, _
                New Object() {rsdel!oznaka, TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel!strm), vbmir.Round(neto, 2), "D", brutoosnova, vbmir.Round(brutoostanek, 2), vbmir.m_userlog, Now()})
        End If

    End Sub
End Class
