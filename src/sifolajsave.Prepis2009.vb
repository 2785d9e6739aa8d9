' Replaces the whole olajsave table with a fixed list of relief codes after the user confirms a
' warning. Rows are written one at a time with INSERTDR on the ocnod connection, each giving
' sifra, opis, tip and znesek. When every insert is done, odpriDS is called.
Partial Public Class sifolajsave
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButtonPaste_09(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok Then
        Else
            ' Cancel or closing the box returns here, before anything is deleted, so the table is
            ' changed only after OK.
            Exit Sub
        End If
        ' Every existing row is removed first, so the table ends up holding only the codes listed
        ' below. Running this again gives the same set of rows instead of duplicates.
        CNexecute(ocnod, "delete * from olajsave")
        ' The tip values used are S, O and P, grouping the codes as 0x, 1x and 2x–4x, with 99 also
        ' marked S.
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"01", "Splošna olajšava", "S", 3051.35})

        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"02", "Splošna olajšava", "S", 5113.35})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"03", "Splošna olajšava", "S", 4082.35})
        ' Codes 09 and 13 are the only rows that also pass a procent column. All other rows leave
        ' procent out of the insert.
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"09", "Variabilna olajšava-meje", "S", 8557.3, 9897.6})

        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"11", "Osebna olajšava za 100% invalidnost", "O", 16314.9})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"12", "Osebna olajšava starost nad 65 let", "O", 1313.17})
        ' Code 13 carries a zero amount, so its only non-zero figure is procent 13.5.
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"13", "Osebna olajšava od invalidnine", "O", 0, 13.5})

        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2251.46})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"22", "Olajšava za 2 vzdrževana otroka", "P", 4699.08})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"23", "Olajšava za 3 vzdrževane otroke", "P", 8781.35})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"24", "Olajšava za 4 vzdrževane otroke", "P", 14498.27})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"25", "Olajšava za 5 vzdrževanih otrok", "P", 21849.84})

        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"30", "Olajšava za 1 otroka s posebno nego", "P", 8157.99})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 10605.61})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"32", "Olajšava za 2 otroka s posebno nego", "P", 16512.14})

        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4502.92})
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 6950.54})

        ' Code 99 stores 99999999 as its amount.
        INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})
        ' This is called only after the last insert, so it sees the complete replaced list.
        odpriDS()

    End Sub
End Class
