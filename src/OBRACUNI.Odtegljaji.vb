' Computes and records one person's deductions in a payroll run. Active odtegdel rows for the
' person are read in prioriteta order, and each is matched with its odteg definition. The amount
' is then worked out by the definition's type code. Types 8 and 9 share a running neto, so row
' order decides what is left for later type 9 rows. Each positive amount updates the odtegdel row
' and adds a matching prometo row with status O.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Base for type 5 percentage deductions. While it is zero, type 5 amounts come out zero and
    ''' nothing is posted for those rows.
    ''' </summary>
    Private modtbruto As Decimal

    Private Sub obrac_odtegljajev(ByVal rsdel As DataRowView, Optional ByVal Samosindikat As Boolean = False)
        Dim aktiv As String
        Dim odtegljaj As Decimal
        Dim vrsta_odtega As String
        Dim olaj As String
        Dim pro As Decimal
        Dim obd As Decimal
        Dim dtst As Data.DataTable
        Dim kl As String
        Dim vrdod As Decimal
        Dim osncp As Decimal
        Dim delnaklada As String
        Dim neto As Decimal

        odtegljaj = 0
        vrsta_odtega = ""
        olaj = ""
        osncp = 0
        obd = 0
        ' Running amount for types 8 and 9. It starts at modtosnova and each of their deductions
        ' lowers it, so a type 9 row only sees what earlier rows left.
        neto = modtosnova
        vrdod = 0
        pro = 0

        ' Ordering by prioriteta sets which rows take their share of neto first.
        kl = "Select * from odtegdel where delavec='" & SqlBesedilo(rsdel("oznaka")) & "' and aktiven='D' order by prioriteta"
        dtst = WNDATA.getdt(WNDATA.ocnod, kl)
        For Each redod As DataRow In dtst.Rows
            delnaklada = ""
            ' Fills vrsta_odtega, olaj, pro, obd and delnaklada from the odteg definition. A row
            ' is handled only when this returns True.
            Dim ods = WNDATA.Najdiv(WNDATA.ocnod,
                WNDATA.Sqlpar("select sifra,tip,olajsava,maksprocent,minznesek,oznaka from odteg where sifra=@sifra", redod.Item("sifra")),
                vrsta_odtega, olaj, pro, obd, delnaklada)
            If ods Then
                ' With Samosindikat set, only rows whose delnaklada is K040 are computed and
                ' posted.
                If Samosindikat AndAlso delnaklada <> "K040" Then Continue For
                aktiv = "D"
                If vrsta_odtega = "1" Then
                    'poglavje, ko se srecuje s procentom
                    odtegljaj = vbmir.Round(vbmir.Fn(redod.Item("procent")) * modtosnova / 100, decmest)
                ElseIf vrsta_odtega = "2" Then
                    ' Instalment type, e.g. obrokov 12 and pobrokov 11. Znesek is deducted, and
                    ' since 11 + 1 = 12 the row is closed; pobrokov becomes 12 when posted.
                    If vbmir.Fn(redod.Item("obrokov")) > vbmir.Fn(redod.Item("pobrokov")) Then
                        odtegljaj = vbmir.Fn(redod.Item("znesek"))
                        If vbmir.Fn(redod.Item("pobrokov")) + 1 = vbmir.Fn(redod.Item("obrokov")) Then aktiv = "N"
                    Else
                        odtegljaj = 0
                    End If
                ElseIf vrsta_odtega = "3" Then

                    ' Repayment of a total. With osnova 1000, placano 950 and znesek 100, the sum
                    ' 1050 reaches osnova, so only 50 is deducted and the row closes.
                    If vbmir.Fn(redod.Item("osnova")) > 0 And vbmir.Fn(redod.Item("placano")) < vbmir.Fn(redod.Item("osnova")) Then
                        ''samo v tem primeru se zmanjsuje vrednost odtegljaja
                        odtegljaj = vbmir.Fn(redod.Item("znesek"))
                        If vbmir.Fn(redod.Item("placano")) + odtegljaj >= vbmir.Fn(redod.Item("osnova")) Then
                            odtegljaj = vbmir.Fn(redod.Item("osnova")) - vbmir.Fn(redod.Item("placano"))
                            aktiv = "N"
                        End If
                    Else
                        odtegljaj = 0
                    End If
                ElseIf vrsta_odtega = "4" Then
                    odtegljaj = vbmir.Fn(redod.Item("znesek"))
                ElseIf vrsta_odtega = "5" Then
                    ' Same as type 1, but the percentage is taken of modtbruto instead of
                    ' modtosnova.
                    odtegljaj = vbmir.Round(vbmir.Fn(redod.Item("procent")) * modtbruto / 100, decmest)
                ElseIf vrsta_odtega = "6" Then
                    ' Percentage of the row's own osnova, independent of the person's pay.
                    odtegljaj = vbmir.Round(vbmir.Fn(redod.Item("procent")) * vbmir.Fn(redod.Item("osnova")) / 100, decmest)
                ElseIf vrsta_odtega = "8" Then
                    'v tem primeru se porabi neodtegnjeno
                    odtegljaj = 0
                    If WNDATA.Jefield(redod.Table, "NEODTEGNJENO") Then
                        ' The base is modtosnova plus pristejdodatke(redod), less obd and the
                        ' row's neodtegnjeno amount.
                        osncp = modtosnova + pristejdodatke(redod) - (obd + vbmir.Fn(redod.Item("neodtegnjeno")))
                    Else
                        osncp = modtosnova - obd
                    End If

                    If osncp > 0 Then

                        If pro > 0 And pro < 100 And vbmir.Round(pro * modtosnova / 100, decmest) < osncp Then
                            'nula pomeni da ne omejuje vrednosti percenta
                            osncp = vbmir.Round(pro * modtosnova / 100, decmest)
                        End If
                        'poiscimo vrednost ki je ze dodeljena posameznicemu odtegljaju, ki ni zakljucen
                        WNDATA.Najdiv(WNDATA.ocnod, "select sum(znesek) as sznesek from odtegdel where delavec='" &
                            SqlBesedilo(rsdel("oznaka")) & "' and aktiven='D' and sifra='" & SqlBesedilo(redod("sifra")) & "'", vrdod)
                        ' When active rows with the same sifra together ask for more than osncp,
                        ' each gets a proportional share. For example, znesek 300, vrdod 600 and
                        ' osncp 400 give 300 * 400 / 600 = 200.
                        If vrdod > osncp And vrdod > 0 Then
                            odtegljaj = vbmir.Fn(redod.Item("znesek")) * osncp / vrdod
                        Else
                            odtegljaj = vbmir.Fn(redod.Item("znesek"))
                        End If

                        'preverimo se za omejitve
                        If vbmir.Fn(redod.Item("osnova")) > 0 And vbmir.Fn(redod.Item("placano")) + odtegljaj >= vbmir.Fn(redod.Item("osnova")) Then
                            ' The deduction is cut so placano never exceeds osnova, and a row that
                            ' reaches osnova is closed.
                            odtegljaj = vbmir.Fn(redod.Item("osnova")) - vbmir.Fn(redod.Item("placano"))
                            aktiv = "N"
                        End If

                        If odtegljaj <= 0 Then odtegljaj = 0
                        'zmanjsamo neto
                        neto = neto - odtegljaj

                    End If

                ElseIf vrsta_odtega = "9" Then
                    'v tem primeru se porabi neto
                    odtegljaj = 0
                    If WNDATA.Jefield(redod.Table, "NEODTEGNJENO") Then
                        ' Unlike type 8, the base here is the running neto left by earlier rows.
                        osncp = neto + pristejdodatke(redod) - (obd + vbmir.Fn(redod.Item("neodtegnjeno")))
                    Else
                        osncp = neto - obd
                    End If

                    If osncp > 0 Then

                        If pro > 0 And pro < 100 And vbmir.Round(pro * modtosnova / 100, decmest) < osncp Then
                            'nula pomeni da ne omejuje vrednosti percenta
                            osncp = vbmir.Round(pro * modtosnova / 100, decmest)
                        End If

                        ' Example: neto 1000 and obd 200 give osncp 800. With pro 50 and
                        ' modtosnova 1200 the cap is 600. Znesek 500 lowers it to 500, and with
                        ' procent 0 the deduction is 500.
                        If vbmir.Fn(redod.Item("znesek")) > 0 And vbmir.Fn(redod.Item("znesek")) < osncp Then
                            osncp = vbmir.Fn(redod.Item("znesek"))
                        End If

                        ' A procent between 0 and 100 replaces osncp only when its amount is
                        ' smaller.
                        If vbmir.Fn(redod.Item("procent")) > 0 And vbmir.Fn(redod.Item("procent")) < 100 And vbmir.Round(vbmir.Fn(redod.Item("procent")) * modtosnova / 100, decmest) < osncp Then
                            odtegljaj = vbmir.Round(vbmir.Fn(redod.Item("procent")) * modtosnova / 100, decmest)
                        Else
                            odtegljaj = osncp
                        End If

                        'preverimo se za omejitve
                        If vbmir.Fn(redod.Item("osnova")) > 0 And vbmir.Fn(redod.Item("placano")) + odtegljaj >= vbmir.Fn(redod.Item("osnova")) Then
                            odtegljaj = vbmir.Fn(redod.Item("osnova")) - vbmir.Fn(redod.Item("placano"))
                            aktiv = "N"
                        End If

                        If odtegljaj <= 0 Then odtegljaj = 0
                        'zmanjsamo neto
                        neto = neto - odtegljaj

                    End If

                End If

                ' A zero amount leaves the row unchanged and posts nothing, so a closing aktiv of
                ' N is saved only together with a payment.
                If odtegljaj > 0 Then
                    redod("placano") = vbmir.Fn(redod.Item("placano")) + odtegljaj
                    redod("pobrokov") = vbmir.Fn(redod.Item("pobrokov")) + 1
                    redod("aktiven") = aktiv
                    ' The row is written back by KLJUC. The prometo entry takes datumo and tip
                    ' from the current TABELABindingSource record, and its Kljucodteg links back
                    ' to this row.
                    WNDATA.updateDR(WNDATA.ocnod, "odtegdel", redod, "WHERE KLJUC=" & redod("KLJUC"))
                    'vnesimo odtegljaj v prometo
                    WNDATA.INSERTDR(WNDATA.ocnod, "prometo",
                    New String() {"delavec", "datumo", "nalog", "sifra", "vrednost", "status", "prejemnik",
                    "stevilka", "olajsava", "Kljucodteg", "Tipobracuna", "uporabnik", "datum_spremembe"},
                    New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")),
                    vbmir.Fnc(redod("sifra")), odtegljaj, "O",
                    vbmir.Fnc(redod("prejemnik")), vbmir.Fnc(redod("stevilka")), olaj, redod("kljuc"),
                    TABELABindingSource.Current("tip"),
                    vbmir.m_userlog, Now()})
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL string literal.
    ''' </summary>
    Private Shared Function SqlBesedilo(ByVal vrednost As Object) As String
        Return Convert.ToString(vrednost).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The delete command delegates to Storniraj.
    ''' </summary>
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        Storniraj()
    End Sub
End Class
