' Computes a withholding amount for one worker row and records it as a "99" line in the prometp
' table. When the current TABELABindingSource row has nacindoh "L", up to three codes on the
' worker (solajsava, polajsava, oolajsava) are looked up in olajsave, and one twelfth of each
' looked-up mmin is summed into mkoefdohodka and subtracted from the base. The reduced base is
' then charged either through po_lestvici or at the worker's own stopnjadohodnine percentage. The
' form fields modtosnova, mdohodnina, soolajsave and sumposebnaolajsava are updated along the way.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both amounts are ByVal, so reducing mosnova below does not change the caller's value;
    ''' mpovposnova is a part of the base that gets an averaged rate instead of going straight
    ''' through po_lestvici.
    ''' </summary>
    Private Sub obracunaj_davek(ByVal rsdel As DataRowView, ByVal mosnova As Decimal, ByVal mpovposnova As Decimal)

        Dim mkoefdohodka As Decimal
        Dim mstopnjadoh As Decimal
        Dim mdohodnina As Decimal
        Dim mdelnajemnina As Decimal
        Dim mostanek As Decimal
        Dim mstaraolajsava As Decimal
        Dim mstaraolajsavasplosna As Decimal
        Dim mstaraolajsavainvalidnost As Decimal
        Dim mobracunodlocba As String
        Dim mmin As Decimal
        Dim mmaks As Decimal
        ' Stays "1" for nacindoh "L" and becomes "2" otherwise; the zero-base insert writes "9"
        ' instead.
        mobracunodlocba = "1"
        If TABELABindingSource.Current("nacindoh") = "L" Then
            mobracunodlocba = "1"
            ' Fnc with > " " skips codes that are empty or start with a space.
            If vbmir.Fnc(rsdel.Item("solajsava")) > " " Then

                Dim msolajsava As String
                msolajsava = rsdel.Item("solajsava")
                ' Najdiv fills mmin and mmaks; when no row matches, nothing is added for this
                ' code.
                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel("solajsava")), mmin, mmaks) Then
                    ' Code "09" is swapped for "02", "03" or "01" by comparing mbrutoosnova with
                    ' monthly limits, e.g. mmin 12000 and mmaks 24000 give 1000 and 2000, so a
                    ' gross of 1500 picks "03".
                    If rsdel.Item("solajsava") = "09" Then
                        Dim mminplace As Decimal = vbmir.Round(vbmir.Fn(mmin) / 12, decmest)
                        Dim mmaksplace As Decimal = vbmir.Round(vbmir.Fn(mmaks) / 12, decmest)
                        If mbrutoosnova <= mminplace Then
                            msolajsava = "02"
                        ElseIf mbrutoosnova <= mmaksplace Then
                            msolajsava = "03"
                        Else
                            msolajsava = "01"
                        End If
                        ' This second lookup overwrites mmin and mmaks, so the limits above must
                        ' be computed first.
                        If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", msolajsava), mmin, mmaks) Then
                            mkoefdohodka += vbmir.Round(mmin / 12, decmest)
                            mstaraolajsava = vbmir.Round(mmin / 12, decmest)
                        End If
                    Else
                        mkoefdohodka += vbmir.Round(mmin / 12, decmest)
                        mstaraolajsava = vbmir.Round(mmin / 12, decmest)
                    End If
                End If
                ' Codes "02" and "03" are moved from the olajsava figure into the splosna figure,
                ' whether chosen through "09" or given directly.
                If msolajsava = "02" Or msolajsava = "03" Then
                    mstaraolajsavasplosna = mstaraolajsava
                    mstaraolajsava = 0
                End If

            End If
            If vbmir.Fnc(rsdel.Item("polajsava")) > " " Then
                ' Set as soon as a code is present, even if the lookup below finds nothing.
                soolajsave = True

                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel.Item("polajsava")), mmin, mmaks) Then
                    mkoefdohodka += vbmir.Round(mmin / 12, decmest)
                    sumposebnaolajsava = vbmir.Round(mmin / 12, decmest)
                End If
            End If
            If vbmir.Fnc(rsdel.Item("oolajsava")) > " " Then
                If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra,znesek,procent from olajsave where sifra=@sifra", rsdel.Item("oolajsava")), mmin, mmaks) Then
                    ' Only a positive looked-up amount counts here.
                    If mmin > 0 Then
                        mkoefdohodka += vbmir.Round(mmin / 12, decmest)
                        mstaraolajsavainvalidnost = vbmir.Round(mmin / 12, decmest)
                    End If
                End If

            End If
        Else
            mobracunodlocba = "2"
        End If
        ' If the deductions reach or exceed the base, the zero insert branch is taken.
        mosnova = mosnova - mkoefdohodka

        If mosnova > 0 Then
            If mpovposnova > 0 And mosnova > mpovposnova Then

                ' Example: base 3000 and mpovposnova 1200 give po_lestvici(1800), then
                ' mdelnajemnina 1800 + 100 = 1900, whose average rate is applied to the 1200.
                mdohodnina = po_lestvici(mosnova - mpovposnova)

                mdelnajemnina = mosnova - mpovposnova + vbmir.Round(mpovposnova / 12, decmest)
                mostanek = po_lestvici(mdelnajemnina)
                ' mdelnajemnina is positive here because mosnova > mpovposnova, so the division
                ' cannot be by zero.
                mstopnjadoh = mostanek / mdelnajemnina
                If mstopnjadoh > 0.41 Then
                    mstopnjadoh = 0.41
                End If
                If mstopnjadoh < 0.16 Then
                    mstopnjadoh = 0.16
                End If
                mdohodnina += vbmir.Round(mpovposnova * mstopnjadoh, decmest)
                ' Turns the fraction into a percentage of the whole reduced base.
                mstopnjadoh = vbmir.Round((mdohodnina / mosnova) * 100, decmest)
            ElseIf vbmir.Fn(rsdel.Item("stopnjadohodnine")) <> 0 Then
                mdohodnina = vbmir.Round(mosnova * vbmir.Fn(rsdel.Item("stopnjadohodnine")) / 100, decmest)
                mstopnjadoh = vbmir.Round(vbmir.Fn(rsdel.Item("stopnjadohodnine")), decmest)
            Else

                mdohodnina = po_lestvici(mosnova)

                mstopnjadoh = vbmir.Round((mdohodnina / mosnova) * 100, decmest)
            End If
            ' Only charged bases reduce modtosnova; the assignment to Me.mdohodnina is needed
            ' because the local variable hides the field.
            modtosnova = modtosnova - mdohodnina
            Me.mdohodnina = mdohodnina
            ' Values pair with column names by position, so both arrays must keep the same order
            ' and length.
            WNDATA.INSERTDR(WNDATA.ocnod, "prometp", New String() {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", _
                              "neplacano", "status", "osnova", "sk_za_doh", _
                              "olajsava", "Tip", "Tipobracuna", "sk_prisp", "uporabnik", _
                              "datum_spremembe", "nacinizracuna", _
                              "olajsavasplosna", "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, _
                          New Object() {rsdel.Item("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel.Item("strm")), "99", mstopnjadoh, mdohodnina, 0, _
                          "O", mosnova, old_sk_zadoh, mkoefdohodka, _
                          "5", TABELABindingSource.Current("tip"), "01", vbmir.m_userlog, Now, _
                          mobracunodlocba, mstaraolajsava, mstaraolajsavasplosna, mstaraolajsavainvalidnost, ""})
        Else
            ' Writes zero percent, amount and base but still records the deduction figures.
            WNDATA.INSERTDR(WNDATA.ocnod, "prometp", New String() {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", _
                              "neplacano", "status", "osnova", "sk_za_doh", _
                              "olajsava", "Tip", "Tipobracuna", "sk_prisp", "uporabnik", _
                              "datum_spremembe", "nacinizracuna", _
                              "olajsavasplosna", "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, _
                          New Object() {rsdel.Item("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel.Item("strm")), "99", 0, 0, 0, _
                          "O", 0, old_sk_zadoh, mkoefdohodka, _
                          "5", TABELABindingSource.Current("tip"), "01", vbmir.m_userlog, Now, _
                          "9", mstaraolajsava, mstaraolajsavasplosna, mstaraolajsavainvalidnost, ""})

        End If

    End Sub
End Class
