' Seeds the olajsave table through the WNDATA helpers with eight fixed rows keyed by sifra (A0,
' B0, D1 to D6), each with tip "P", a description and a znesek amount. Every row uses the same
' check-then-insert pair on WNDATA.ocnod, so repeated runs add no duplicates.
Imports System.io
Imports wn.WNQSAPI
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A row whose sifra already exists is left as it is, so an amount changed here never
    ''' overwrites a stored value; only missing codes are added.
    ''' </summary>
    Sub Testnoviholajsav()
        ' The code goes in as the @sifra parameter via Sqlpar, and INSERTDR runs only when Najdiv
        ' returns False.
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "A0")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"A0", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2436.92})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "B0")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"B0", "Olajšava za 1 otroka s posebno nego", "P", 8830.0})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D1")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D1", "Povečanje olajšave za 1 otroka ", "P", 0.0})
        End If

        ' Each check stands alone, so a missing D3 is still added when D2 exists.
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D2")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D2", "Povečanje olajšave za 2 otroka ", "P", 212.32})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D3")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D3", "Povečanje olajšave za 3 otroka ", "P", 1981.62})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D4")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D4", "Povečanje olajšave za 4 otroka ", "P", 3750.93})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D5")) Then
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D5", "Povečanje olajšave za 5 otroka ", "P", 5520.22})
        End If
        If Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sifra from olajsave where sifra=@sifra", "D6")) Then
            ' Rows with codes other than these eight are never touched.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D6", "Povečanje olajšave za nad.otroke", "P", 1769.3})
        End If

    End Sub

End Class
