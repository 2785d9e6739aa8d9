' Replaces the whole olajsave table of relief codes with a fixed set of rows once the user
' confirms. The single handler deletes every existing row through CNexecute on the ocnod
' connection. It then inserts each code with its description, type letter and amount through
' INSERTDR, and finally calls odpriDS. Nothing is written if the user does not confirm.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class sifolajsave
    Inherits Form

    ''' <summary>
    ''' The sender and e arguments are not read, so the outcome depends only on the user's answer to
    ''' the prompt.
    ''' </summary>
    Private Sub ToolStripButtonPaste_Click12(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The warning says the whole relief table will change and that employee records using
        ' these codes should be checked. Only the OK button of the OK/Cancel box continues;
        ' pressing Cancel or dismissing the box takes the Else branch.
        If MsgBox("Spremenil se bo celoten šifrant olajšav. Potrebno bo preveriti, ali uporabljate take šifre olajšav v podatkih zaposlenih!!! Morda bi bilo smiselno predhodno izpisati obstoječi šifrant. Res želite izvesti spremembo?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok Then
            ' The delete must come first because the inserts below reuse fixed codes from 01 to
            ' 99; without it, each run would try to add the same codes again beside the old rows.
            ' Every row fills sifra, opis, tip and znesek, and only code 09 also passes a second
            ' amount into the procent column.
            CNexecute(ocnod, "delete * from olajsave")
            '01 splosna              sifra,opis,tip,znesek
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"01", "Splošna olajšava", "S", 3228.45})
            '02
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"02", "Splošna olajšava", "S", 6373.24})
            '03
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"03", "Splošna olajšava", "S", 4319.3})
            '09
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek", "procent"}, New Object() {"09", "Variabilna olajšava-meje", "S", 10622.06, 12288.26})
            '11
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"11", "Osebna olajšava za 100% invalidnost", "O", 17261.82})
            '12
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"12", "Osebna olajšava starost nad 65 let", "O", 1389.39})
            '21
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"21", "Olajšava za 1 vzdrževanega člana/otroka", "P", 2382.13})
            '22
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"22", "Olajšava za 2 vzdrževana otroka", "P", 4971.81})
            '23
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"23", "Olajšava za 3 vzdrževane otroke", "P", 9291.01})
            '24
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"24", "Olajšava za 4 vzdrževane otroke", "P", 15339.74})
            '25
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"25", "Olajšava za 5 vzdrževanih otrok", "P", 23117.98})
            '30
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"30", "Olajšava za 1 otroka s posebno nego", "P", 8631.48})
            '31
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"31", "Olajšava za 1 s posebno nego, 1 zdrav", "P", 11221.16})
            '32
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"32", "Olajšava za 2 otroka s posebno nego", "P", 17470.51})
            '41
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"41", "Olajšava za 1 otroka in 1 dr. člana", "P", 4764.26})
            '42
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"42", "Olajšava za 2 otroka in 1 dr. člana", "P", 7353.94})
            '99 zasebnik
            INSERTDR(ocnod, "olajsave", New String() {"sifra", "opis", "tip", "znesek"}, New Object() {"99", "Olajšava zasebnik (s.p.)", "S", 99999999})
            ' This call comes only after the last insert, so it runs against the complete new set
            ' of rows.
            odpriDS()
        Else
            ' Cancelling leaves the table untouched, with no delete and no inserts run.
            Exit Sub
        End If
    End Sub
End Class
