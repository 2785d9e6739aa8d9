' Maintains the job-position rows of the Vkadri form and a few personal and payment fields beside
' them. Rows flow through the binding source DMBS into the dataset DMDS, and the adapter in DMDA
' writes them back. Edit state is a toggle: setDMChangeEvents(True) hooks the change events of the
' position boxes and disables Save and Cancel, and the first edit unhooks them and enables both
' buttons. Save, cancel, add, delete and moving to another row all return to that clean state.
' Validated handlers work out pay amounts from pay class and share, and the nine financing shares
' are written straight to the database and coloured by whether they total 100.
Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late bound: only its Update(DataSet) is called, with DMDS as the argument.
    ''' </summary>
    Dim DMDA As Object
    Dim DMDS As DataSet

    Sub DMsqlupdate()
        Try
            ' EndEdit pushes values still held in the bound controls into DMDS first; without it
            ' Update would send the row as it was before the current edit.
            DMBS.EndEdit()
            DMDA.Update(DMDS)
        Catch ex As Exception
            ' The error is shown and swallowed, so callers carry on and reset the buttons whether
            ' or not the save went through.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DMGumbShrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMGumbShrani.Click
        ' String comparison: an empty text, or one sorting at or below a single space, counts as
        ' no job name.
        If DMdelmesto.Text <= " " Then
            MsgBox("Vnesi delovno mesto.", MsgBoxStyle.Exclamation, "Opozorilo")
            DMdelmesto.Focus()
            Beep()
            Exit Sub
        End If
        DMsqlupdate()
        setDMChangeEvents(True)
    End Sub

    Private Sub DMGumbPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMGumbPreklici.Click
        PrekliciVrstico(DMBS)
        ' Change handlers are still detached here, because the buttons are only enabled after the
        ' first edit removed them, so the values restored by rebinding do not re-enable Save and
        ' Cancel.
        bindDM() ' bound again, the boxes show the restored values (as the card's Prekliči does)
        setDMChangeEvents(True)
    End Sub

    Sub setDMChangeEvents(ByVal postavi As Boolean)
        ' True is the clean state: wait for an edit with both buttons off.
        If postavi Then
            AddHandler dmdatzac.TextChanged, AddressOf DM_TextChanged
            AddHandler dmdatkon.TextChanged, AddressOf DM_TextChanged
            AddHandler DMdelmesto.TextChanged, AddressOf DM_TextChanged
            AddHandler dmdelez.TextChanged, AddressOf DM_TextChanged
            AddHandler dmplacaprimerljiva.TextChanged, AddressOf DM_TextChanged
            AddHandler DMrazred.TextChanged, AddressOf DM_TextChanged
            AddHandler DMplacaRazred.TextChanged, AddressOf DM_TextChanged
            AddHandler DMPlacaosnovna.TextChanged, AddressOf DM_TextChanged
            AddHandler DMRazredFDMN.TextChanged, AddressOf DM_TextChanged
            AddHandler DMPlacarazredFDMN.TextChanged, AddressOf DM_TextChanged
            AddHandler DMPlacaosnovnaFDMN.TextChanged, AddressOf DM_TextChanged
            AddHandler DMRazredPreveden.TextChanged, AddressOf DM_TextChanged
            AddHandler DMPlacaPRazred.TextChanged, AddressOf DM_TextChanged
            AddHandler DMPlacaprevedena.TextChanged, AddressOf DM_TextChanged
            AddHandler DMZmanjsanjeProcent.TextChanged, AddressOf DM_TextChanged
            AddHandler DMaktivno.CheckedChanged, AddressOf DM_TextChanged
            AddHandler DMjerazlika.CheckedChanged, AddressOf DM_TextChanged

            If DMGumbShrani.Enabled Then
                DMGumbShrani.Enabled = False
            End If
            If DMGumbPreklici.Enabled Then
                DMGumbPreklici.Enabled = False
            End If
        Else
            ' The first change detaches every handler, so later keystrokes do not run this again,
            ' and it enables Save and Cancel.
            RemoveHandler dmdatzac.TextChanged, AddressOf DM_TextChanged
            RemoveHandler dmdatkon.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMdelmesto.TextChanged, AddressOf DM_TextChanged
            RemoveHandler dmdelez.TextChanged, AddressOf DM_TextChanged
            RemoveHandler dmplacaprimerljiva.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMrazred.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMplacaRazred.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMPlacaosnovna.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMRazredFDMN.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMPlacarazredFDMN.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMPlacaosnovnaFDMN.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMRazredPreveden.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMPlacaPRazred.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMPlacaprevedena.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMZmanjsanjeProcent.TextChanged, AddressOf DM_TextChanged
            RemoveHandler DMaktivno.CheckedChanged, AddressOf DM_TextChanged
            RemoveHandler DMjerazlika.CheckedChanged, AddressOf DM_TextChanged

            If DMGumbShrani.Enabled = False Then
                DMGumbShrani.Enabled = True
            End If
            If DMGumbPreklici.Enabled = False Then
                DMGumbPreklici.Enabled = True
            End If
        End If
    End Sub

    Private Sub DM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        setDMChangeEvents(False)
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' Pending edits are saved before a new row is added; with no job name the add is abandoned
        ' with only a beep.
        If DMGumbShrani.Enabled Then
            If DMdelmesto.Text <= " " Then
                DMdelmesto.Focus()
                Beep()
                Exit Sub
            End If
            DMsqlupdate()
        End If
        setDMChangeEvents(True)
        DodajVrstico(DMBS)
        initDM()
        DMdelmesto.Focus()
        ' Marks the row as newly added; DMdelmesto_Validated clears it again.
        VnovoDM = True
    End Sub

    Private Sub DMrazred_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMrazred.Validated
        DMplacaRazred.SetValue = vbmir.Fn(DMrazred.Validfields(0))      ' izpis plačnega razreda po šifrantu
        ' The base pay is the class pay scaled by the share percentage, to three decimals: a share
        ' of 50 on 1234.5678 gives 617.2839, rounded to 617.284.
        DMPlacaosnovna.SetValue = Math.Round((dmdelez.Value / 100) * DMplacaRazred.Value, 3)
    End Sub

    Private Sub DMplacaRazred_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMplacaRazred.Validated
        DMPlacaosnovna.SetValue = Math.Round((dmdelez.Value / 100) * DMplacaRazred.Value, 3)
    End Sub

    Private Sub DMrazredFDMN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMRazredFDMN.Validated
        DMPlacarazredFDMN.SetValue = vbmir.Fn(DMRazredFDMN.Validfields(0))      ' izpis plačnega razreda po šifrantu
        DMPlacaosnovnaFDMN.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacarazredFDMN.Value, 3)
    End Sub

    Private Sub DMplacaRazredFDMN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMPlacarazredFDMN.Validated
        DMPlacaosnovnaFDMN.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacarazredFDMN.Value, 3)
    End Sub

    Private Sub DMRazredPreveden_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMRazredPreveden.Validated
        DMPlacaPRazred.SetValue = vbmir.Fn(DMRazredPreveden.Validfields(0))      ' izpis plačnega razreda po šifrantu
        DMPlacaprevedena.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacaPRazred.Value, 3)
    End Sub

    Private Sub DMPlacaPRazred_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMPlacaPRazred.Validated
        DMPlacaprevedena.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacaPRazred.Value, 3)
    End Sub

    Private Sub dmdelez_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dmdelez.Validated
        ' A new share changes all three derived amounts: base, FDMN and converted.
        DMPlacaosnovna.SetValue = Math.Round((dmdelez.Value / 100) * DMplacaRazred.Value, 3)
        DMPlacaosnovnaFDMN.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacarazredFDMN.Value, 3)
        DMPlacaprevedena.SetValue = Math.Round((dmdelez.Value / 100) * DMPlacaPRazred.Value, 3)
    End Sub

    Private Sub DMdelmesto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMdelmesto.Validated
        ' Focus moves on to the start date only when a job name was entered.
        If DMdelmesto.Text > " " Then
            dmdatzac.Focus()
        End If
        VnovoDM = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click
        ' Any earlier instance is disposed, so the field keeps just one open copy.
        If Not (Frmsifrazredi Is Nothing) Then Frmsifrazredi.Dispose()
        Frmsifrazredi = New CYTELIO.sifrazredi
        Frmsifrazredi.Show()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        vbmir.ShowForm(My.Forms.sifdelovnamesta, False, FormWindowState.Normal)

    End Sub

    Private Sub DMZmanjsanjeProcent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMZmanjsanjeProcent.TextChanged

    End Sub

    Private Sub DMZmanjsanjeProcent_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMZmanjsanjeProcent.Validated
        ' A positive percentage and DMjerazlika exclude each other, so the box is unchecked.
        If DMZmanjsanjeProcent.Value > 0 AndAlso DMjerazlika.Checked Then
            WNDATA.Setchecked(DMjerazlika, False)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        vbmir.ShowForm(My.Forms.sifpokrazredi, False, FormWindowState.Normal)

    End Sub

    Private Sub skupina_prisotnost_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles skupina_prisotnost.Validating

        ' Val reads only a dot as the decimal point, so "1,5" becomes "1.5" before the check.
        If InStr(skupina_prisotnost.Text, ",") > 0 Then skupina_prisotnost.Text = skupina_prisotnost.Text.Replace(",", ".")
        ' Zero or text that does not parse (Val gives 0) leaves the box empty instead of "0".
        If Val(skupina_prisotnost.Text) = 0 Then skupina_prisotnost.Text = ""
    End Sub

    Private Sub tek_racun_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tek_racun.Validating, Tek_racun2.Validating
    End Sub

    Private Sub tek_racun2procent_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tek_racun2procent.Validating
        ' Only a warning: e.Cancel is not set, so a value of 100 or more stays and focus moves on.
        If sender.value >= 100 Then
            MsgBox("Procent nakazila na drugi TRK mora biti manjši od 100 ", MsgBoxStyle.Information, "Napačen vnos")
        End If
    End Sub

    Private Sub DMdelmesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMdelmesto.Load

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        Try
            Dim pos As Integer = DMBS.Position
            If pos >= 0 Then
                ' Drops pending edits first. Cancelling a row that was just added removes it and
                ' moves the position, and the check below then prevents the delete from hitting
                ' the row that moved in.
                DMBS.CancelEdit()
                If DMBS.Position = pos Then
                    ' Marks the DataRow as deleted in DMDS; the database row goes only with the
                    ' update below.
                    DMBS.Current.row.delete()
                End If
            End If
            ' Sends the deletion to the database; any error here is shown in a message.
            DMsqlupdate()
            setDMChangeEvents(True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DMBS_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DMBS.PositionChanged
        ' Going to another row always starts clean, with Save and Cancel disabled.
        setDMChangeEvents(True)
    End Sub

    Private Sub dmdatkon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmdatkon.Load

    End Sub

    Private Sub dmdatkon_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmdatkon.Validated
        ' An end date means the position is no longer active, so the active box is unchecked.
        If IsDate(dmdatkon.Value) AndAlso DMaktivno.Checked Then
            WNDATA.Setchecked(DMaktivno, False)
        End If
    End Sub

    Private Sub emso_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emso.Validated
        ' Weights for characters 1 to 12; index 0 is unused because the loop starts at 1.
        Dim ponderji() As Integer = {0, 7, 6, 5, 4, 3, 2, 7, 6, 5, 4, 3, 2}
        Dim vrni, rr As Integer
        Dim oznanka As String
        If emso.Text > " " Then
            If Len(emso.Text.Trim) = 13 Then
                vrni = 0
                oznanka = emso.Text
                For Lk As Integer = 1 To 12
                    vrni = vrni + Val(Mid(oznanka, Lk, 1)) * ponderji(Lk)
                Next
                ' Check digit is 11 minus the weighted sum mod 11, with 10 or 11 becoming 0. For
                ' twelve 1s the sum is 54, 54 mod 11 is 10, and the check digit is 1.
                rr = vrni Mod 11
                rr = 11 - rr
                If rr >= 10 Then rr = 0
                If rr <> Val(Mid(oznanka, 13, 1)) Then
                    ' Only a message: the value is kept and the shown number is the expected check
                    ' digit.
                    MsgBox("NAPAČNA KONTROLNA ŠTEVILKA (" & rr & ")")
                End If
            Else
                MsgBox("ZAHTEVANO JE 13 MESTNO ŠTEVILO!")
            End If
        End If
    End Sub

    Private Sub emso_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles emso.Validating

        ' Only more than 13 characters blocks leaving the box; shorter input passes here and is
        ' reported by emso_Validated.
        If Len(emso.Text.Trim) > 13 Then
            MsgBox("VNESI 13 MESTNO ŠTEVILO!")
            e.Cancel = True
        End If

    End Sub

    Private Sub pog_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pog.KeyPress
        ' Upper-cases typed keys only; pasted text does not pass through KeyPress.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

#Region "fin"

    Function fINTEST() As Boolean
        Dim sum As Decimal
        Dim ustrezno As Boolean
        ' Decimal sum, so the test is exact: 60 and 40 pass, while three shares of 33.33 give
        ' 99.99 and fail.
        sum = FP1.Value + FP2.Value + FP3.Value + FP4.Value + FP5.Value + FP6.Value + FP7.Value + FP8.Value + FP9.Value
        If sum = 100 Then
            gbFIN.BackColor = System.Drawing.SystemColors.GradientActiveCaption
            ustrezno = True
        Else
            ustrezno = False
            gbFIN.BackColor = System.Drawing.Color.Orange
        End If
        Return ustrezno
    End Function

    Sub fINUPDATE()

        ' The nine boxes map one to one onto columns F01 to F09 of DRfin.
        DRfin("F01") = FP1.Value
        DRfin("F02") = FP2.Value
        DRfin("F03") = FP3.Value
        DRfin("F04") = FP4.Value
        DRfin("F05") = FP5.Value
        DRfin("F06") = FP6.Value
        DRfin("F07") = FP7.Value
        DRfin("F08") = FP8.Value
        DRfin("F09") = FP9.Value
        ' The row of the financing table is chosen by the quoted text of oznaka.
        updateDR(ocnod, "financerji", DRfin, "WHERE OZNAKA=" & SqlStr(oznaka.Text, True), , True)
        ' Used only to recolour the group box; shares that do not total 100 are still saved.
        fINTEST()
    End Sub

#End Region

    Private Sub FP1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FP2.Validated, FP1.Validated, FP5.Validated, FP4.Validated, FP3.Validated, FP9.Validated, FP8.Validated, FP7.Validated, FP6.Validated
        ' Mono validates every box on closing, also the shares of a card whose tab 4 never loaded them.
        If DRfin IsNot Nothing Then fINUPDATE()
    End Sub

End Class
