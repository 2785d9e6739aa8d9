' Builds payment records and prepares the payout-slip report. sestavi_RS3sp totals contributions
' per payment reference from the ocnod connection, takes the tax number from ocnwis, and inserts
' one VIRMANI row per positive total into ocngk. IZPIS_IZPLACILNE checks the calculation date,
' fills the Frmotisk parameter array with SQL fragments, titles and sort order from this tab's
' controls, then shows the report.
Imports System.Data.OleDb
Imports System.globalization.cultureinfo
Imports CYTELIO.WNDATA

Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row being filled for the current contribution group; it is replaced on each loop pass in
    ''' sestavi_RS3sp.
    ''' </summary>
    Private RS As DataRow

    ''' <summary>
    ''' sestavi_RS3sp reads par(1) as an extra SQL condition and par(3) as the argument to
    ''' GetVirmanDR, so both must be set before it runs.
    ''' </summary>
    Dim par() As Object

    ''' <summary>
    ''' Filter and sort controls on the payout tab that IZPIS_IZPLACILNE reads when it builds the
    ''' report parameters.
    ''' </summary>
    Friend WithEvents TabPageizplacilne As System.Windows.Forms.TabPage
    Friend WithEvents DGStrmOd As DGcombo
    Friend WithEvents DGStrmDo As DGcombo
    Friend WithEvents Zap1 As DGcombo
    Friend WithEvents Zap0 As DGcombo
    Friend WithEvents RadioButtonIzplacilne As System.Windows.Forms.RadioButton
    Friend WithEvents SortStrmStevilka As System.Windows.Forms.RadioButton
    Friend WithEvents SortStrmPriimek As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxPadajoce As System.Windows.Forms.CheckBox
    Friend WithEvents SortStevilka As System.Windows.Forms.RadioButton
    Friend WithEvents SortPriimek As System.Windows.Forms.RadioButton
    Friend WithEvents ChkVsaneobdavcena As System.Windows.Forms.CheckBox


    Sub sestavi_RS3sp(ByVal vp5 As String, ByVal mzasebnik As String, ByVal koda5 As String)
        Dim dt As DataTable
        Dim rsPrisp As DataRow

        Dim dob1, dob2, dob3, s6, iban As String
        Dim vsotaprisp As Decimal
        Dim i As Integer
        dob1 = "" : dob2 = "" : dob3 = ""
        ' Grouping by sklic gives one payment order per reference; max() picks a single account
        ' and model for each group. Single quotes in mzasebnik are doubled so they can't end the
        ' literal.
        s6 = "select max(ziro) as sziro, max(sklic) as ssklic,max(model)as smodel,sum(vrednost)as prispevki from prisp inner join prometp on prisp.sifra=prometp.sifra  where model<>'00' and delavec<>'" & Replace(mzasebnik, "'", "''") & "' and " & par(1) & " group by sklic"
        dt = getdt(ocnod, s6)
        For Each rsPrisp In dt.Rows
            vsotaprisp = vbmir.Round(vbmir.Fn(rsPrisp("prispevki")), 2)
            ' Groups whose total rounds to zero or below produce no payment order.
            If vsotaprisp > 0 Then
                RS = GetVirmanDR(par(3), "")
                RS("nacin") = "PL"
                ' The defvir defaults are fetched again on each pass; blank values fall back to
                ' the fixed texts below.
                Najdiv(ocnod, "select max(dob1durs) as dummy,max(dob1durs) as dob1durs,max(dob2durs) as dob2durs,max(dob3durs) as dob3durs from defvir", dob1, dob2, dob3)
                If dob1 > " " Then
                    RS("dob1") = Strings.Left(dob1, 25)
                Else
                    RS("dob1") = "Plačilo prispevkov"
                End If
                ' dob2 and dob3 are replaced as a pair, so one blank line resets both to the
                ' defaults.
                If dob2 > " " And dob3 > " " Then
                    RS("dob2") = Strings.Left(dob2, 30)
                    RS("dob3") = Strings.Left(dob3, 30)
                Else
                    RS("dob2") = "prehodni davčni"
                    RS("dob3") = "podračun"
                End If

                RS("zrdob") = vbmir.Fnc(rsPrisp("sziro"))
                RS("model1") = "00"
                RS("modcifra1") = "99-11"
                RS("model2") = vbmir.Fnc(rsPrisp("smodel"))
                iban = Trim(vbmir.Fnc(rsPrisp("ssklic")))
                ' A leading apostrophe is removed; otherwise everything up to and including the
                ' first hyphen is removed when the hyphen is not the first character, so
                ' "12-34567" becomes "34567".
                i = InStr(1, vbmir.Fnc(iban), "-")
                If Strings.Left(iban, 1) = "'" Then
                    iban = Strings.Right(iban, Len(iban) - 1)
                ElseIf i > 1 Then
                    iban = Strings.Right(iban, Len(iban) - i)
                End If
                ' The first five characters of the cleaned reference choose the purpose text; any
                ' other prefix gets the generic text.
                If Strings.Left(iban, 5) = "44008" Then
                    RS("namen1") = "Prisp.za pok.in inv.zav."
                ElseIf Strings.Left(iban, 5) = "45004" Then
                    RS("namen1") = "Prisp.za zdr.in poškodbe"
                ElseIf Strings.Left(iban, 5) = "42005" Then
                    RS("namen1") = "Prisp.za zaposlovanje"
                ElseIf Strings.Left(iban, 5) = "43001" Then
                    RS("namen1") = "Prisp.za starš.varstvo"
                ElseIf Strings.Left(iban, 5) = "40002" Then
                    RS("namen1") = "Akontacija dohodnine"
                Else
                    RS("namen1") = "Drugi prispevki in davek"
                End If
                Dim rstk As DataRow = Nothing
                If NajdivDR(ocnwis, "select * from maticni", rstk) Then

                    ' For a tax number like "SI12345678" the two-letter prefix is dropped and
                    ' eight characters are kept, giving "12345678-34567" with the reference above;
                    ' other tax numbers are used whole.
                    If UCase(Strings.Left(vbmir.Fnc(rstk("davcna")), 2)) = "SI" Then
                        RS("modcifra2") = Mid(vbmir.Fnc(rstk("davcna")), 3, 8)
                        If iban > " " Then RS("modcifra2") = RS("modcifra2") & "-" & iban
                    Else
                        RS("modcifra2") = vbmir.Fnc(rstk("davcna"))
                        If iban > " " Then RS("modcifra2") = RS("modcifra2") & "-" & iban

                    End If
                End If

                RS("SIF1") = "A "
                ' Characters 2–3 and 4–5 of vp5 become the two code fields.
                RS("SIF2") = vbmir.Fnc(Mid(vp5, 2, 2))
                RS("SIF3") = vbmir.Fnc(Mid(vp5, 4, 2))
                ' kodanamena is written only when the VIRMANI table has that column.
                If Jefield(RS.Table, "kodanamena") Then RS("kodanamena") = koda5
                RS("saldo") = vbmir.Fn(vsotaprisp)
                ' The edit is closed before the row is passed to INSERTDR.
                RS.EndEdit()
                INSERTDR(ocngk, "VIRMANI", RS)
            End If
        Next
    End Sub


    Private Sub IZPIS_IZPLACILNE()

        Dim F As New Frmotisk
        Dim DToD As Object
        ' The report cannot be built without a calculation date.
        If IsNothing(UCDatumOd.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCDatumOd.Focus()
            Exit Sub
        End If
        ' With no calculation record loaded, one is looked up for the chosen date; if none is
        ' found, the report is cancelled.
        If IsNothing(rsobracun) Then
            If najdidatumizplacila(UCDatumOd.Value, UCDatumizpl, Nothing) Then

            Else
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information, "Opozorilo!")
                UCDatumOd.Focus()
                Exit Sub

            End If
        End If
        DToD = UCDatumOd.Value
        If RadioButtonIzplacilne.Checked Then
            F.Imeizpisa = "POR_izpl"
        Else
            F.Imeizpisa = "POR_podpis"
        End If

        ' Par gets slots 0 to 12. The SQL fragments start with "& 1=1 " so that later " and ..."
        ' conditions can be appended to them.
        ReDim F.Par(12)

        F.Par(1) = "& 1=1 "
        F.Par(3) = UCDatumizpl.Value
        F.Par(4) = "& 1=1 "
        F.Par(5) = "& "

        F.Par(7) = "& 1=1 "
        F.Par(9) = "& 1=1 "
        F.Par(0) = " "
        ' Other calculations from the same month are included only for type "P" when the box is
        ' ticked; otherwise "0=1" makes that fragment match nothing.
        If ChkVsaneobdavcena.Checked AndAlso rsobracun("tip") = "P" Then
            F.Par(12) = "&    datumo<>" & sqlDatevalue(ocnod, DToD) & " and year(datumo)=" & Year(DToD) & " and month(datumo)=" & Month(DToD)
        Else
            F.Par(12) = "& 0=1 "
        End If


        ' Types R and D use the record's description as the title. Other types use the month name
        ' in Slovenian in Par(6) and English in Par(11). Str puts a leading space before the year,
        ' so two spaces separate the month from the year.
        If rsobracun("tip") = "R" Or rsobracun("tip") = "D" Then
            F.Par(6) = rsobracun("opis") & " " & Str(Year(DToD))
            F.Par(11) = rsobracun("opis") & " " & Str(Year(DToD))
        Else
            F.Par(6) = " " : F.Par(11) = " "
            Select Case Month(DToD)
                Case 1
                    F.Par(6) = "JANUAR" : F.Par(11) = "JANUARY"
                Case 2
                    F.Par(6) = "FEBRUAR" : F.Par(11) = "FEBRUARY"
                Case 3
                    F.Par(6) = "MAREC" : F.Par(11) = "MARCH"
                Case 4
                    F.Par(6) = "APRIL" : F.Par(11) = "APRIL"
                Case 5
                    F.Par(6) = "MAJ" : F.Par(11) = "MAY"
                Case 6
                    F.Par(6) = "JUNIJ" : F.Par(11) = "JUNE"
                Case 7
                    F.Par(6) = "JULIJ" : F.Par(11) = "JULY"
                Case 8
                    F.Par(6) = "AVGUST" : F.Par(11) = "AUGUST"
                Case 9
                    F.Par(6) = "SEPTEMBER" : F.Par(11) = "SEPTEMBER"
                Case 10
                    F.Par(6) = "OKTOBER" : F.Par(11) = "OCTOBER"
                Case 11
                    F.Par(6) = "NOVEMBER" : F.Par(11) = "NOVEMBER"
                Case 12
                    F.Par(6) = "DECEMBER" : F.Par(11) = "DECEMBER"
            End Select
            F.Par(6) = F.Par(6) & " " & Str(Year(DToD))
            F.Par(11) = F.Par(11) & " " & Str(Year(DToD))
            If rsobracun("tip") = "A" Then F.Par(6) = F.Par(6) & " - AKONTACIJA "
            If rsobracun("tip") = "N" Then
                F.Par(6) = rsobracun("opis") & "                      " & F.Par(6)
                F.Par(11) = rsobracun("opis") & "                     " & F.Par(11)
            End If
        End If
        ' Adds date conditions: the exact calculation date for datumo and datum, and every date up
        ' to it for Par(9).
        If Not IsNothing(DToD) Then
            F.Par(1) = F.Par(1) & " and  datumo=" & sqlDatevalue(ocnod, DToD)
            F.Par(8) = Year(DToD)
            F.Par(9) = F.Par(9) & " and datumo<=" & sqlDatevalue(ocnod, DToD)
            F.Par(7) = F.Par(7) & " and  datum= " & sqlDatevalue(ocnod, DToD)
        End If


        ' With both bounds the filter is a range on oznaka; with only the lower bound it is an
        ' exact match.
        If Zap0.Text > " " Then
            If Zap1.Text > " " Then
                F.Par(4) = F.Par(4) & " and  oznaka>='" & Replace(Zap0.Text, "'", "''") & "' and  Oznaka<='" & Replace(Zap1.Text, "'", "''") & "' "
            Else
                F.Par(4) = F.Par(4) & " and  oznaka='" & Replace(Zap0.Text, "'", "''") & "' "
            End If
        End If
        If DGStrmOd.Text > " " Then
            If DGStrmDo.Text > " " Then
                F.Par(4) = F.Par(4) & " and strm>='" & Replace(DGStrmOd.Text, "'", "''") & "' and strm<='" & Replace(DGStrmDo.Text, "'", "''") & "' "
            Else
                ' With only the lower cost-centre bound, strm is matched as a prefix.
                F.Par(4) = F.Par(4) & " and strm like '" & Replace(DGStrmOd.Text, "'", "''") & "%' "
            End If
        End If

        If SortPriimek.Checked Then
            F.Par(2) = "& priimek"
        ElseIf SortStevilka.Checked Then
            F.Par(2) = "& oznaka"
        ElseIf SortStrmPriimek.Checked Then
            F.Par(2) = "& strm,priimek"
            If CheckBoxPadajoce.Checked Then F.Par(2) = "& strm DESC,priimek"
        ElseIf SortStrmStevilka.Checked Then
            F.Par(2) = "& STRM,oznaka"
            If CheckBoxPadajoce.Checked Then F.Par(2) = "& strm DESC,oznaka"

        End If
        ' DESC is added again after the last key, so descending by cost centre and surname gives
        ' "& strm DESC,priimek DESC".
        If CheckBoxPadajoce.Checked Then F.Par(2) = F.Par(2) & " DESC"
        F.Vsaknasvojostran = True
        F.sqlpar.Clear()
        ' The SQL parameter list is cleared and then filled from the controls on the payout tab
        ' before the report is shown modally.
        F.NapolniParametre(F.sqlpar, Me.TabPageizplacilne, True)
        vbmir.ShowForm(F, True, FormWindowState.Normal)

    End Sub

End Class
