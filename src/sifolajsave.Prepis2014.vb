' Replaces the whole relief-code table "olajsave" with a fixed built-in list and opens a
' change-history window for it. The paste handler asks for confirmation and logs each existing row
' as a delete when a log connection exists. It then empties the table, inserts the new rows and
' calls OdpriDS. The history handler runs only for a permitted user level and when that log
' connection is set. It passes the selected row's code to the history form.
Partial Public Class sifolajsave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: existing rows must be read and logged before the delete, or nothing would
    ''' remain to record in the log.
    ''' </summary>
    Private Sub ToolStripButtonPaste_Click14(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPaste.Click
        Dim r As DataRow
        Dim dt As DataTable
        ' Any answer other than Ok leaves the table untouched.
        If MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok Then

            ' Without a log connection the rows are still deleted, but no log entries are written.
            If Not IsNothing(ocnODlog) Then

                ' Each row read here is passed to Pisi_DBlog as a Delete statement, so the log
                ' holds the full old contents.
                dt = WNDATA.getdt(ocnod, "select * from olajsave")
                For Each r In dt.Rows
                    Pisi_DBlog(ocnODlog, "olajsave", StatementType.Delete, r, True)
                Next
            End If
            ' Every row is removed before the inserts, so codes left out of the list below
            ' disappear from the table.
            CNexecute(ocnod, "delete * from olajsave")

            ' Each insert passes parallel arrays of column names and values, which must stay the
            ' same length and in the same order; tip takes the values S, O or P.
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"01", "Splošna olajšava", "S", 3302.7})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"02", "Splošna olajšava", "S", 6519.82})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"03", "Splošna olajšava", "S", 4418.64})
            ' Only code 09 supplies the procent column, and it puts a second amount there. The
            ' other rows do not supply procent.
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"09", "Variabilna olajšava-meje", "S", 10866.37, 12570.89})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"11", "Osebna olajšava za 100% invalidnost", "O", 17658.84})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2436.92})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"22", "Olajšava za 2 vzdrževana otroka", "P", 5086.16})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"23", "Olajšava za 3 vzdrževane otroke", "P", 9504.7})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"24", "Olajšava za 4 vzdrževane otroke", "P", 15692.55})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"25", "Olajšava za 5 vzdrževanih otrok", "P", 23649.69})

            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"30", "Olajšava za 1 otroka s posebno nego", "P", 8830.0})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 11479.24})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"32", "Olajšava za 2 otroka s posebno nego", "P", 17872.32})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4873.84})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 7523.08})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})

            ' A0 and B0 repeat the amounts of codes 21 and 30 under different codes.
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"A0", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2436.92})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"B0", "Olajšava za 1 otroka s posebno nego", "P", 8830.0})

            ' D1 is inserted with a zero amount, while D2 to D6 carry nonzero amounts.
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D1", "Povečanje olajšave za 1 otroka ", "P", 0.0})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D2", "Povečanje olajšave za 2 otroka ", "P", 212.32})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D3", "Povečanje olajšave za 3 otroka ", "P", 1981.62})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D4", "Povečanje olajšave za 4 otroka ", "P", 3750.93})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D5", "Povečanje olajšave za 5 otroka ", "P", 5520.22})
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"D6", "Povečanje olajšave za nad.otroke", "P", 1769.3})

            ' OdpriDS is called only after all inserts have been issued.
            OdpriDS()

        End If
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' This is a string comparison, so two-digit levels such as "01" to "03" pass and "04"
        ' fails.
        If vbmir.M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then

                Dim frm As sifzgodovinaTAB
                Dim sif As String = ""
                ' A code is read only when a row is current; otherwise sif keeps its initial
                ' value.
                If Not IsNothing(Me.TABELABindingSource.Current) Then
                    sif = vbmir.Fnc(TABELABindingSource.Current("SIFRA"))
                End If
                ' The arguments are positional and must follow the constructor's order: the log
                ' connection, table, key column, description column, caption and selected code.
                frm = New sifzgodovinaTAB("OD", ocnODlog, "olajsave", "SIFRA", "opis", "Šifra olajšave", sif, "")
                ' Show is modeless, so the handler returns while the history window stays open.
                frm.Show()
            End If
        End If
    End Sub
End Class
