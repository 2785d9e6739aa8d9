' When the user confirms, this form handler wipes the olajsave table and refills it with a fixed
' set of relief codes. Each row's code, description, type letter and amount are hard-coded, and a
' few rows also fill procent. The delete runs first and the inserts follow in sequence, so the
' table holds only the rows listed here. odpriDS runs after the last insert.
Partial Public Class sifolajsave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing else in the handler runs before the user's answer, so a cancelled prompt leaves the
    ''' table untouched.
    ''' </summary>
    Private Sub ToolStripButtonPaste_Click10(ByVal sender As System.Object, ByVal e As System.EventArgs) 'prepis vseh olajsav
        Dim ans1 As Integer
        ans1 = MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!")
        ' MsgBox with OkCancel returns vbOK only for the OK button; Cancel or closing the box both
        ' exit here.
        If ans1 <> vbOK Then Exit Sub
        ' All rows are removed before any insert, so re-adding codes such as "01" cannot leave
        ' duplicates next to older rows.
        WNDATA.CNexecute(WNDATA.ocnod, "delete * from olajsave")
        ' Column names and values are matched by position, so each values array must keep the
        ' order sifra, opis, tip, znesek (then procent).
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"01", "Splošna olajšava", "S", 3100.17})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"02", "Splošna olajšava", "S", 6120.0})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"03", "Splošna olajšava", "S", 4147.67})

        ' Code 09 puts a second amount, 11800.0, into procent rather than a percentage; rows
        ' without procent leave that column out of the insert.
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"09", "Variabilna olajšava-meje", "S", 10200.0, 11800.0})

        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"11", "Osebna olajšava za 100% invalidnost", "O", 16575.94})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"12", "Osebna olajšava starost nad 65 let", "O", 1334.18})
        ' Code 13 is the one row with a zero znesek, and it carries 13.5 in procent.
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"13", "Osebna olajšava od invalidnine", "O", 0, 13.5})

        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2287.48})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"22", "Olajšava za 2 vzdrževana otroka", "P", 4774.26})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"23", "Olajšava za 3 vzdrževane otroke", "P", 8921.84})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"24", "Olajšava za 4 vzdrževane otroke", "P", 14730.23})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"25", "Olajšava za 5 vzdrževanih otrok", "P", 22199.42})

        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"30", "Olajšava za 1 otroka s posebno nego", "P", 8288.52})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 10775.3})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"32", "Olajšava za 2 otroka s posebno nego", "P", 16776.34})

        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4574.96})
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 7061.74})
        ' Code 99 is written with znesek 99999999.
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})

        ' Called only after all inserts, so it runs once the new rows are in the table.
        odpriDS()
    End Sub
End Class
