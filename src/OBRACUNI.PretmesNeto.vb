' Computes a per-unit amount for a worker's job position and then splits the contribution and tax
' totals across the worker's payment records for the current period. The two izrac routines reduce
' the position's base pay, add a percentage and a sum of allowance amounts, and divide the result
' by mbod to set pretmespn. The variant routine takes its allowances from the period's prometvp
' rows rather than from delproc. obrac_neto distributes mprispevkov12 and mdohodnina over the
' period's prometvp rows in proportion to their value and puts any rounding remainder on the row
' with the largest contribution. All three routines read the shared form fields and
' TABELABindingSource.Current.
Imports System.Math
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form


    Private Sub izrac_pretmes_PO_DM(ByVal rsdel As DataRowView, ByVal rsdelmesto As DataRow)
        Dim zmanjsaj, mbod, skupaj, bruto, pret As Decimal
        Dim znesek As Decimal
        Dim rspp As DataTable
        Dim sql As String
        Dim rspom As DataRow
        ' All four shared results are cleared, but only pretmespn is assigned again, and only when
        ' mbod > 0. Otherwise it stays 0.
        pretmes = 0 : pretmesd = 0 : pretmesp = 0 : pretmespn = 0
        ' Both branches give a reduction. If either flag is set, it is delezrazlike percent of the
        ' gap between the base pay and the converted pay, e.g. 40% of (1000 - 900) = 40. Otherwise
        ' it is zmanjsanjeprocent percent of the base pay, e.g. 10% of 1000 = 100.
        If Fnb(rsdel("javnadela")) Or rsdelmesto("jerazlika") Then
            zmanjsaj = Round(Fn(TABELABindingSource.Current("delezrazlike")) / 100 * (Fn(rsdelmesto("placaosnovna")) - Fn(rsdelmesto("placaprevedena"))), 2)
        Else
            zmanjsaj = Round(Fn(rsdelmesto("zmanjsanjeprocent")) / 100 * Fn(rsdelmesto("placaosnovna")), 2)
        End If
        pret = Fn(rsdelmesto("placaosnovna")) - zmanjsaj
        ' mbod is scaled by the position's delez percent, e.g. 168 * 50 / 100 = 84. The test below
        ' keeps the later divisions by mbod from hitting zero.
        mbod = Round(Fn(TABELABindingSource.Current("mbod")) * Fn(rsdelmesto("delez")) / 100, 2)
        If mbod > 0 Then
            sql = "Select prometvp.procent from prometvp left outer join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and vp.ure_proc='M'"
            ' bruto is passed with the query for the procent of the worker's 'M'-type record for
            ' this period. It is later applied as a percentage of pret.
            WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsdel("oznaka"), TABELABindingSource.Current("datumo")), bruto)
            sql = "Select delproc.* from delproc left outer join vp on delproc.vp=vp.sifra where delavec=@delavec and del_mesto=@del_mesto and vp.osnova=true"
            rspp = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsdel("oznaka"), rsdelmesto("delmesto")))
            For Each rspom In rspp.Rows
                ' Each row takes one formula, chosen by nacin. 'M' and 'F' use different
                ' coefficients from the current row. Other rows use a fixed vrednost if it is
                ' nonzero, else points times hours, else hours times procent of pret/mbod, e.g. 10
                ' * 50% * 10 = 50.
                If Fnc(rspom("nacin")) = "M" Then
                    znesek = Round(Fn(rspom("ur")) * (Fn(rspom("procent")) / 100) * TABELABindingSource.Current("koeftednov") * (pret / mbod), 2)
                ElseIf Fnc(rspom("nacin")) = "F" Then
                    znesek = Round(Fn(rspom("ur")) * (Fn(rspom("procent")) / 100) * TABELABindingSource.Current("koeftednovfix") * (pret / mbod), 2)
                ElseIf Fn(rspom("vrednost")) <> 0 Then
                    znesek = Fn(rspom("vrednost"))
                ElseIf Fn(rspom("tock")) <> 0 Then
                    znesek = Round(Fn(rspom("ur")) * (Fn(rspom("procent")) / 100) * Fn(rspom("tock")), 2)
                Else
                    znesek = Round(Fn(rspom("ur")) * (Fn(rspom("procent")) / 100) * (pret / mbod), 2)
                End If
                skupaj += znesek
            Next
            ' Example: pret 1000, bruto 5, skupaj 50, mbod 100 gives (1000 + 50 + 50) / 100 = 11,
            ' rounded to mdec decimals.
            pretmespn = Round(((pret + pret * bruto / 100) + skupaj) / mbod, mdec)
        End If
    End Sub

    Private Sub VARIANTA_izrac_pretmes_PO_DM(ByVal rsdel As DataRowView, ByVal rsdelmesto As DataRow)
        Dim zmanjsaj, mbod, skupaj, bruto, pret As Decimal
        Dim znesek As Decimal
        Dim rspp As DataTable
        Dim sql As String
        Dim rspom As DataRow
        pretmes = 0 : pretmesd = 0 : pretmesp = 0 : pretmespn = 0
        If Fnb(rsdel("javnadela")) Or rsdelmesto("jerazlika") Then
            zmanjsaj = Round(Fn(TABELABindingSource.Current("delezrazlike")) / 100 * (Fn(rsdelmesto("placaosnovna")) - Fn(rsdelmesto("placaprevedena"))), 2)
        Else
            zmanjsaj = Round(Fn(rsdelmesto("zmanjsanjeprocent")) / 100 * Fn(rsdelmesto("placaosnovna")), 2)
        End If
        pret = Fn(rsdelmesto("placaosnovna")) - zmanjsaj
        mbod = Round(Fn(TABELABindingSource.Current("mbod")) * Fn(rsdelmesto("delez")) / 100, 2)
        If mbod > 0 Then
            sql = "Select prometvp.procent from prometvp left outer join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and vp.ure_proc='M'"
            WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsdel("oznaka"), TABELABindingSource.Current("datumo")), bruto)
            ' Unlike the delproc version, this uses the period's actual records for this position.
            ' Every row is priced the same way, from normaur, with no branching on nacin.
            sql = "Select prometvp.*,vp.osnova,vp.ure_proc from prometvp left outer join vp on prometvp.vp=vp.sifra where delavec=@delavec and del_mesto=@del_mesto and datumo=@datumo and vp.osnova<>0"
            rspp = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsdel("oznaka"), rsdelmesto("delmesto"), TABELABindingSource.Current("datumo")))
            For Each rspom In rspp.Rows
                znesek = Round(Fn(rspom("normaur")) * (Fn(rspom("procent")) / 100) * (pret / mbod), 2)
                skupaj += znesek
            Next
            pretmespn = Round(((pret + pret * bruto / 100) + skupaj) / mbod, mdec)
        End If
    End Sub


    Private Sub obrac_neto(ByVal rsdel As DataRowView)
        Dim rspp As DataTable
        Dim sql As String
        Dim larg As Integer
        Dim xjavnokld As Decimal
        Dim xprispevki, xdavek As Decimal
        Dim xlprisplai, xldavki, larg_prisplai, larg_davki As Decimal
        Dim rspom As DataRow

        sql = "Select * from prometvp where delavec=@delavec and datumo=@datumo"
        rspp = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsdel("oznaka"), TABELABindingSource.Current("datumo")))

        larg_prisplai = 0 : larg = -1
        xlprisplai = 0 : xldavki = 0 : xprispevki = 0 : xdavek = 0
        For Each rspom In rspp.Rows
            If mbrutoprisp12 > 0 Then
                ' Each row's contribution is proportional to its value, e.g. 500 / 2000 * 300 =
                ' 75.
                rspom("prispevki") = Round(Fn(rspom("vrednost")) / mbrutoprisp12 * mprispevkov12, 2)
            Else
                rspom("prispevki") = 0
            End If
            ' Only rows with a nonblank sk_za_doh are taxed. The tax is on value minus
            ' contribution over the taxable base, e.g. (500 - 75) / 1700 * 170 = 42.5.
            If (Fnc(rspom("sk_za_doh")) > " ") And (mbrutozadoh - mprispevkov12 > 0) Then
                rspom("davek") = Round((Fn(rspom("vrednost")) - Fn(rspom("prispevki"))) / (mbrutozadoh - mprispevkov12) * mdohodnina, 2)
            Else
                rspom("davek") = 0
            End If

            xlprisplai += rspom("prispevki")
            xldavki += rspom("davek")
            rspom("neto") = Fn(rspom("vrednost")) - Fn(rspom("prispevki")) - Fn(rspom("davek"))
            ' Each row is written back by KLJUC as soon as it is computed.
            WNDATA.updateDR(WNDATA.ocnod, "PROMETVP", rspom, "WHERE KLJUC=" & rspom("KLJUC"))
            ' The strict comparison keeps the first row among ties. A row whose contribution is
            ' not positive is never picked.
            If rspom("prispevki") > larg_prisplai Then
                xjavnokld = rspom("vrednost") : larg_prisplai = rspom("prispevki") : larg_davki = rspom("davek") : larg = rspom("kljuc")
            End If
        Next
        ' Per-row rounding leaves a remainder, e.g. three rows of 33.33 against a total of 100
        ' leave 0.01. That remainder is added to the largest row, and its neto is recomputed. If
        ' no row was picked, larg stays -1 and nothing is adjusted.
        xprispevki = mprispevkov12 - xlprisplai
        xdavek = mdohodnina - xldavki
        If (xdavek <> 0 Or xprispevki <> 0) And larg > -1 Then
            WNDATA.updateDR(WNDATA.ocnod, "PROMETVP", New String() {"PRISPEVKI", "DAVEK", "NETO"}, New Object() {larg_prisplai + xprispevki, larg_davki + xdavek, xjavnokld - larg_prisplai - xprispevki - larg_davki - xdavek}, "WHERE KLJUC=" & larg)
        End If
    End Sub
End Class
