' Turns payroll data into general-ledger journal lines by adding rows to the shared table dt,
' using the posting-template row held in rsttem for accounts and descriptions. pisi_strm either
' writes a cost-centre line at once or adds the amount to one of four running totals, which
' pisi_skupaj later writes as summary lines. pisi_delavec and pisi_delavec_vbreme write per-worker
' lines tagged with the worker's partner code. The button handler picks one of three export
' routines from the radio buttons. PrenesiPlace wraps the posting of a view's rows in one
' transaction, after making sure the journal header exists.
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rsttem must point at the current template row before any pisi_ method runs, since every one
    ''' reads its accounts and description from it; the shown methods take their own mdbknj
    ''' parameter, which hides this field.
    ''' </summary>
    Dim rsttem, mdbknj As DataRow
    ''' <summary>
    ''' Totals gathered by pisi_strm when a line is not posted per cost centre; pisi_skupaj reads
    ''' them but does not reset them.
    ''' </summary>
    Dim skupbreme, skupdobro, skupbremenepl, skupdobronepl As Decimal
    ''' <summary>
    ''' Appended to the worker's partner code to form stevdok, so it must be set before pisi_delavec
    ''' or pisi_delavec_vbreme runs.
    ''' </summary>
    Dim letomesec As String

    Friend WithEvents temeljnica As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The three radio buttons decide which export PrenesivGK_Click runs; if none is checked,
    ''' nothing is exported.
    ''' </summary>
    Friend WithEvents RadioButtonIzravnava As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPokojninsko As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPlace As System.Windows.Forms.RadioButton

    Public Sub pisi_strm(ByVal sif As String, ByVal mdbknj As DataRow, Optional ByVal Zap As Object = Nothing, Optional ByVal nepl As Object = Nothing)
        Dim ZZap As String
        Dim breme_neplacano As Boolean
        ' A missing Zap falls back to the code, so pisi_strm("120") with no Zap stores "120" in
        ' both sifra and Zap.
        If IsNothing(Zap) Then
            ZZap = sif
        Else
            ZZap = Zap
        End If
        If IsNothing(nepl) Then
            breme_neplacano = False
        Else
            breme_neplacano = nepl
        End If
        ' A line goes to the cost centre only when the template allows it, the Postrm box is
        ' ticked, the account is set and the amount is non-zero; an empty or single-space account
        ' fails the > " " test, while "4100" passes.
        If rsttem("vbremepostrm") = True And Postrm.Checked = True And vbmir.Fnc(rsttem("vbreme")) > " " And vbmir.Fn(mdbknj("svrednost")) <> 0 Then
            'vnesi prispevek na breme
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("dobro") = 0
            RS("breme") = vbmir.Fn(mdbknj("svrednost"))
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vbreme"))
            RS("strm") = vbmir.Fnc(mdbknj("Snalog"))
            RS("Zap") = ZZap
            RS.EndEdit()
        ElseIf vbmir.Fnc(rsttem("vbreme")) > " " Then
            skupbreme = skupbreme + vbmir.Fn(mdbknj("svrednost"))
        End If
        If rsttem("vdobropostrm") = True And Postrm.Checked = True And vbmir.Fnc(rsttem("vdobro")) > " " And vbmir.Fn(mdbknj("svrednost")) <> 0 Then
            'vnesi prispevek na dobro 
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("breme") = 0
            RS("dobro") = vbmir.Fn(mdbknj("svrednost"))
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vdobro"))
            RS("strm") = vbmir.Fnc(mdbknj("Snalog"))
            RS("Zap") = ZZap
            RS.EndEdit()
        ElseIf vbmir.Fnc(rsttem("vdobro")) > " " Then
            skupdobro = skupdobro + vbmir.Fn(mdbknj("svrednost"))
        End If
        'obdelava še breme in dobro neplačano
        If breme_neplacano = True Then
            Dim kontonepl As String = ""
            ' The unpaid account is read only if the template table has a vdobroneplacano column;
            ' without it kontonepl stays empty and the whole unpaid block adds nothing.
            If WNDATA.Jefield(rsttem.Table, "vdobroneplacano") Then kontonepl = vbmir.Fnc(rsttem("vdobroneplacano"))
            ' The unpaid lines reuse the flags for the paid debit and credit sides, but both paths
            ' also need kontonepl to be set.
            If rsttem("vdobropostrm") = True And Postrm.Checked = True And kontonepl > " " And vbmir.Fn(mdbknj("sneplacano")) <> 0 Then
                'vnesi prispevek na dobro neplačano
                RS = dt.NewRow
                dt.Rows.Add(RS)
                RS("sifra") = sif
                RS("datum") = UCdateTemeljnicao.Value
                RS("dobro") = 0
                RS("breme") = vbmir.Fn(mdbknj("sneplacano"))
                RS("opis") = vbmir.Fnc(rsttem("opis"))
                RS("konto") = vbmir.Fnc(rsttem("vdobro"))
                RS("strm") = vbmir.Fnc(mdbknj("Snalog"))
                RS("Zap") = ZZap
                RS.EndEdit()
            ElseIf kontonepl > " " Then
                skupbremenepl = skupbremenepl + vbmir.Fn(mdbknj("sneplacano"))
            End If
            If rsttem("vbremepostrm") = True And Postrm.Checked = True And kontonepl > " " And vbmir.Fn(mdbknj("sneplacano")) <> 0 Then
                'vnesi prispevek na breme neplačano
                RS = dt.NewRow
                dt.Rows.Add(RS)
                RS("sifra") = sif
                RS("datum") = UCdateTemeljnicao.Value
                RS("breme") = 0
                RS("dobro") = vbmir.Fn(mdbknj("sneplacano"))
                RS("opis") = vbmir.Fnc(rsttem("opis"))
                RS("konto") = kontonepl
                RS("strm") = vbmir.Fnc(mdbknj("Snalog"))
                RS("Zap") = ZZap
                RS.EndEdit()
            ElseIf kontonepl > " " Then
                skupdobronepl = skupdobronepl + vbmir.Fn(mdbknj("sneplacano"))
            End If

        End If


    End Sub
    Public Sub pisi_delavec(ByVal vrednost As Decimal, ByVal mdbknj As DataRow, ByVal sif As String, Optional ByVal Zap As Object = Nothing)
        Dim ZZap As String
        If IsNothing(Zap) Then
            ZZap = sif
        Else
            ZZap = Zap
        End If
        If vbmir.Fnc(rsttem("vdobro")) > " " And vrednost <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("breme") = 0
            RS("dobro") = vrednost
            ' The description is cut to 30 characters, so template text "Neto plača" and worker
            ' code "0042" give "Neto plača-0042".
            RS("opis") = Strings.Left(vbmir.Fnc(rsttem("opis")) & "-" & vbmir.Fnc(mdbknj("oznaka")), 30)
            RS("konto") = vbmir.Fnc(rsttem("vdobro"))
            RS("strm") = ""
            RS("Idepa") = vbmir.Fnc(mdbknj("Oznakaaop"))
            RS("stevdok") = vbmir.Fnc(mdbknj("Oznakaaop")) & letomesec
            RS("Zap") = ZZap
            RS.EndEdit()
            ' The partner check runs after the row is added, so a missing or unknown partner code
            ' only raises a warning and the line stays in dt; single quotes are doubled before the
            ' code goes into the SQL text.
            If vbmir.Fnc(mdbknj("Oznakaaop")) <= " " Or Not WNDATA.Najdiv(WNDATA.ocnPART, "select idepa from partner where idepa='" & Replace(vbmir.Fnc(mdbknj("Oznakaaop")), "'", "''") & "'") Then
                MsgBox("Delavec " & vbmir.Fnc(mdbknj("oznaka")) & " " & vbmir.Fnc(mdbknj("priimek")) & " " & vbmir.Fnc(mdbknj("ime")) & " nima vnesene pravilne šifre partnerja!", MsgBoxStyle.Information, "Opozorilo!")
            End If
        End If
    End Sub
    Public Sub pisi_delavec_vbreme(ByVal vrednost As Decimal, ByVal mdbknj As DataRow, ByVal sif As String, Optional ByVal Zap As Object = Nothing)
        Dim ZZap As String
        If IsNothing(Zap) Then
            ZZap = sif
        Else
            ZZap = Zap
        End If
        ' Same as pisi_delavec but on the debit side, using the vbreme account of the template.
        If vbmir.Fnc(rsttem("vbreme")) > " " And vrednost <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("breme") = vrednost
            RS("dobro") = 0
            RS("opis") = Strings.Left(vbmir.Fnc(rsttem("opis")) & "-" & vbmir.Fnc(mdbknj("oznaka")), 30)
            RS("konto") = vbmir.Fnc(rsttem("vbreme"))
            RS("strm") = ""
            RS("Idepa") = vbmir.Fnc(mdbknj("Oznakaaop"))
            RS("stevdok") = vbmir.Fnc(mdbknj("Oznakaaop")) & letomesec
            RS("Zap") = ZZap
            RS.EndEdit()
            If vbmir.Fnc(mdbknj("Oznakaaop")) <= " " Or Not WNDATA.Najdiv(WNDATA.ocnPART, "select idepa from partner where idepa='" & Replace(vbmir.Fnc(mdbknj("Oznakaaop")), "'", "''") & "'") Then
                MsgBox("Delavec " & vbmir.Fnc(mdbknj("oznaka")) & " " & vbmir.Fnc(mdbknj("priimek")) & " " & vbmir.Fnc(mdbknj("ime")) & " nima vnesene pravilne šifre partnerja!", MsgBoxStyle.Information, "Opozorilo!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes up to four summary lines, one for each non-zero total, with strm filled by 15 spaces
    ''' because these lines belong to no cost centre; call it after all pisi_strm calls for the
    ''' template.
    ''' </summary>
    Public Sub pisi_skupaj(ByVal sif As String, Optional ByVal Zap As Object = Nothing)
        Dim ZZap As String
        If IsNothing(Zap) Then
            ZZap = sif
        Else
            ZZap = Zap
        End If
        If skupbreme <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("dobro") = 0
            RS("breme") = skupbreme
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vbreme"))
            RS("strm") = Space(15)
            RS("Zap") = ZZap
            RS.EndEdit()
        End If
        If skupdobro <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("breme") = 0
            RS("dobro") = skupdobro
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vdobro"))
            RS("strm") = Space(15)
            RS("Zap") = ZZap
            RS.EndEdit()
        End If
        If skupbremenepl <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("dobro") = 0
            RS("breme") = skupbremenepl
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vdobro"))
            RS("strm") = Space(15)
            RS("Zap") = ZZap
            RS.EndEdit()
        End If
        If skupdobronepl <> 0 Then
            RS = dt.NewRow
            dt.Rows.Add(RS)
            RS("sifra") = sif
            RS("datum") = UCdateTemeljnicao.Value
            RS("breme") = 0
            RS("dobro") = skupdobronepl
            RS("opis") = vbmir.Fnc(rsttem("opis"))
            RS("konto") = vbmir.Fnc(rsttem("vdobroneplacano"))
            RS("strm") = Space(15)
            RS("Zap") = ZZap
            RS.EndEdit()
        End If
    End Sub

    Private Sub PrenesivGK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrenesivGK.Click
        ' A false result from najdidatumizplacila only moves focus to the date control; the chosen
        ' export below runs either way.
        If najdidatumizplacila(UCdateTemeljnicao.Value, Nothing, Nothing) = False Then UCdateTemeljnicao.Focus()
        ' The button stays disabled while the export runs and is enabled again once the routine
        ' returns.
        PrenesivGK.Enabled = False
        If RadioButtonPlace.Checked Then
            Izpis_tem(False)
        ElseIf RadioButtonPokojninsko.Checked Then
            izpispok(False)
        ElseIf RadioButtonIzravnava.Checked Then
            izpis39(False)
        End If

        PrenesivGK.Enabled = True
    End Sub

    Private Sub PrenesiPlace(ByVal rsgDT As DataView)
        Dim rsg As DataRow
        ' Both the journal number and the journal date must be filled before any database work
        ' begins; an empty or single-space number stops the transfer.
        If temeljnica.Text <= " " Then
            MsgBox("Temeljnica ni vnešena!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            temeljnica.Focus()
            Exit Sub
        ElseIf IsNothing(Datumk.Value) Then
            MsgBox("Datum temeljnice ni vnešen!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Datumk.Focus()
            Exit Sub
        End If

        ' One transaction covers the header insert and every posting, so the commit at the end
        ' saves them all together.
        Me.cngkTR = WNDATA.BeginTrans(WNDATA.ocngk)

        ' The header is inserted only when no journal with this number exists, so an existing
        ' number reuses its header and adds new postings under it.
        If Not WNDATA.Najdiv(WNDATA.ocngk, "select temeljnica from temelj where temeljnica='" & Replace(temeljnica.Text, "'", "''") & "'") Then
            WNDATA.INSERTDR(WNDATA.ocngk, "temelj", _
                                    New String() {"temeljnica", "datum", "opis", "status"}, _
                                    New Object() {temeljnica.Text, Datumk.Value, "Plače", "P"}, cngkTR)
        End If

        ' The loop walks the view's underlying table rather than the view, so any filter or sort
        ' on rsgDT does not limit which rows are posted.
        For Each rsg In rsgDT.Table.Rows
            KNJIZI_KONTO(rsg)
        Next

        WNDATA.CommitTrans(cngkTR)
        MsgBox("PRENOS PLAČ JE KONČAN", MsgBoxStyle.Information, "PRENOS V GLAVNO KNJIGO")
    End Sub

End Class
