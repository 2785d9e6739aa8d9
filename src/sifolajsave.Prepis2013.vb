' Replaces the whole contents of the olajsave table with a fixed set of rows, after the user
' confirms. If a log connection is set, every current row is first read and passed to Pisi_DBlog
' as a delete. Then all rows are deleted, seventeen hard-coded rows are inserted, and odpriDS is
' called.
Partial Class sifolajsave
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButtonPaste_Click13(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The message warns that the whole table will change and that employee records may still
        ' use the old codes. Anything other than OK skips the whole method and leaves the table
        ' untouched.
        If MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok Then
            If Not IsNothing(WNDATA.ocnODlog) Then
                Dim ds As DataTable
                ds = WNDATA.getdt(WNDATA.ocnod, "select * from olajsave")
                For Each dr As DataRow In ds.Rows
                    ' Each existing row goes to Pisi_DBlog with StatementType.Delete, one call per
                    ' row. An empty table produces no log calls.
                    WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "olajsave", StatementType.Delete, dr, True)
                Next
            End If
            ' Every existing row is cleared first, so the inserts below cannot collide with old
            ' codes. Afterwards the table holds only these seventeen rows.
            WNDATA.CNexecute(WNDATA.ocnod, "delete * from olajsave")
            ' Each insert passes a column-name array and a value array that match by position. The
            ' tip column gets S, O or P.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"01", "Splošna olajšava", "S", 3302.7})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"02", "Splošna olajšava", "S", 6519.82})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"03", "Splošna olajšava", "S", 4418.64})
            ' This is the only row that names the procent column, which receives 12570.89 next to
            ' znesek 10866.37. The other rows leave procent out of their inserts.
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"09", "Variabilna olajšava-meje", "S", 10866.37, 12570.89})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"11", "Osebna olajšava za 100% invalidnost", "O", 17658.84})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"12", "Osebna olajšava starost nad 65 let", "O", 1421.35})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2436.92})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"22", "Olajšava za 2 vzdrževana otroka", "P", 5086.16})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"23", "Olajšava za 3 vzdrževane otroke", "P", 9504.7})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"24", "Olajšava za 4 vzdrževane otroke", "P", 15692.55})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"25", "Olajšava za 5 vzdrževanih otrok", "P", 23649.69})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"30", "Olajšava za 1 otroka s posebno nego", "P", 8830.0})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 11479.24})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"32", "Olajšava za 2 otroka s posebno nego", "P", 17872.32})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4873.84})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 7523.08})
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})
            ' odpriDS is called only after all seventeen inserts, and only on the OK path.
            odpriDS()
        End If
    End Sub

End Class
