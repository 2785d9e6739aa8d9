' Replaces the whole relief code table (olajsave) with a fixed list of entries, but only after the
' user confirms a warning. The handler clears the table through WNDATA on the ocnod connection,
' inserts each row with INSERTDR, and calls odpriDS last.
Partial Public Class sifolajsave
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButtonPaste_Click11(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The warning says employee records may still use codes from the old table; answering
        ' Cancel or closing the box skips every step below, so the table stays as it was.
        If MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok Then


            ' Deleting every row first means codes missing from the list below are gone
            ' afterwards, and the inserts start from an empty table.
            WNDATA.CNexecute(WNDATA.ocnod, "delete * from olajsave")
            ' Each call passes an array of column names and an array of values that pair up by
            ' position, so here sifra gets "01" and znesek gets 3143.57.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"01", "Splošna olajšava", "S", 3143.57})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"02", "Splošna olajšava", "S", 6205.68})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"03", "Splošna olajšava", "S", 4205.74})
            ' This row names five columns, so the fifth value, 11965.2, goes into procent by
            ' position.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek", "procent"}, {"09", "Variabilna olajšava-meje", "S", 10342.8, 11965.2})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"11", "Osebna olajšava za 100% invalidnost", "O", 16808})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"12", "Osebna olajšava starost nad 65 let", "O", 1352.86})
            ' Here znesek is 0, and the only nonzero figure is procent, 13.5.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek", "procent"}, {"13", "Osebna olajšava od invalidnine", "O", 0, 13.5})

            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2319.5})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"22", "Olajšava za 2 vzdrževana otroka", "P", 4841.09})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"23", "Olajšava za 3 vzdrževane otroke", "P", 9046.73})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"24", "Olajšava za 4 vzdrževane otroke", "P", 14936.43})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"25", "Olajšava za 5 vzdrževanih otrok", "P", 22510.18})

            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"30", "Olajšava za 1 otroka s posebno nego", "P", 8404.56})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 10926.15})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"32", "Olajšava za 2 otroka s posebno nego", "P", 17011.21})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4639})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 7160.59})

            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis", "tip", "znesek"}, {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})

            ' odpriDS runs only inside the confirmed branch, after all inserts have been issued.
            odpriDS()


        End If

    End Sub

End Class
