' Keeps the employee grid and the sifzaposleni table in step, and opens the forms that work on the
' employee in the current row. Edits made in the grid or on an employee card raise ListChanged,
' which sets TabelaUpdate. The grid's row and grid validation then call sqlupdate, which writes
' the changed rows and clears the flag. A Vkadri card either sits in PanelPostavke as frmPV and
' follows the binding position while Chkpostavke is checked, or opens as its own window; frmVNovi
' holds the window showing a new row. Typing in a read-only grid builds a search text that Timer1
' applies, and several actions reload the list through odpriDS afterwards.
Imports CYTEREN = CYTELIO.WNDATA, System.Text.RegularExpressions, System.Data.SqlClient

Imports System.ComponentModel


Partial Public Class sifzaposleni
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes pending changes row by row and then either accepts them all or rejects them all,
    ''' depending on UpdateError. If an exception stops the loop, the method skips both the accept
    ''' and the flag reset. The changes then stay pending and the next validation tries them again.
    ''' </summary>
    Sub sqlupdate()

        If dsTABELA.HasChanges Then
            Try
                ' Every changed row is written (a card shown leaves its row changed beside the one being saved).
                For Each TTRow As DataRow In dsTABELA.Tables(0).GetChanges.Rows


                    ' Added rows are written with an empty condition. Modified and deleted rows
                    ' are first logged to ocnODlog and then written against their stored key.
                    If TTRow.RowState = DataRowState.Added Then

                        CYTEREN.updateDR(ocnod, "sifzaposleni", TTRow, "")

                    ElseIf TTRow.RowState = DataRowState.Modified Or TTRow.RowState = DataRowState.Deleted Then

                        If TTRow.RowState = DataRowState.Deleted Then
                            Pisi_DBlog(ocnODlog, "sifzaposleni", StatementType.Delete, TTRow, True)
                        Else
                            Pisi_DBlog(ocnODlog, "sifzaposleni", StatementType.Update, TTRow, True)
                        End If

                        ' The Original version is used for two reasons: a deleted row has no
                        ' current values to read, and an edited OZNAKA must still match the row as
                        ' it is stored. For example, if a code is changed from 100 to 105, the
                        ' condition uses 100.
                        CYTEREN.updateDR(ocnod, "sifzaposleni", TTRow, "WHERE OZNAKA=" & SqlStr(Fnc(TTRow("OZNAKA", DataRowVersion.Original))))

                    End If
                Next

                ' AcceptChanges marks every row unchanged, so HasChanges turns false and
                ' ListChanged stops setting the flag until the next edit.
                If Not (UpdateError) Then

                    dsTABELA.AcceptChanges()

                Else

                    ' The binding source is detached while the rows are restored, and then bound
                    ' again to the same table. The grid and the navigator are pointed back at it
                    ' as well.
                    TABELABindingSource.DataSource = Nothing

                    dsTABELA.RejectChanges()

                    TABELABindingSource.DataSource = dsTABELA.Tables(0)
                    DGtabela.DataSource = TABELABindingSource
                    TabelabindingNavigator.BindingSource = TABELABindingSource
                End If


                ' The flag is cleared after an accept and after a reject alike, so the second of
                ' the two validation events does not write again.
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' This handler only sets the flag and never clears it. It sets it only when the dataset really
    ''' has changes, so moving through the list without editing leads to no writes.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged

        If dsTABELA IsNot Nothing Then
            If Me.dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If


    End Sub


    ''' <summary>
    ''' RowValidated fires when the user leaves a row. DGTabelaValidated fires when the grid as a
    ''' whole is validated. Both check the same flag, so only the first of them writes.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    ''' <summary>
    ''' An empty pidepa asks for a new employee. Any other value is a code whose card is to be
    ''' shown.
    ''' </summary>
    Sub Pokazizap(ByVal pidepa As String)
        Dim f As Vkadri
        Dim frmodprt As Vkadri
        ' A new card not yet saved (its number being typed, left, or in use) is kept and shown: another
        ' AddNew would end its row half filled, or without the number, which the table does not allow.
        If pidepa = "" AndAlso ((frmVNovi IsNot Nothing AndAlso frmVNovi.Visible AndAlso frmVNovi.novi) OrElse (TABELABindingSource.Position >= 0 AndAlso TABELABindingSource.Current.IsNew AndAlso IsDBNull(TABELABindingSource.Current("oznaka")))) Then
            If frmVNovi IsNot Nothing AndAlso frmVNovi.Visible Then frmVNovi.WindowState = FormWindowState.Normal : frmVNovi.BringToFront()
            Exit Sub
        End If
        ' With the panel on, the new row is shown in the embedded card and no separate window is
        ' opened. The filter and sort are cleared before the row is added.
        If pidepa = "" AndAlso Chkpostavke.Checked Then

            'pokaz podatke novega na glavni formi in spremeni focus
            TABELABindingSource.RemoveFilter()
            TABELABindingSource.RemoveSort()

            DodajVrstico(TABELABindingSource)

            frmPV.Focus()
            frmPV.initzap(True)

        Else
            Dim dopistoj As Form
            ' Searches the open forms for a separate card that already shows this code, so the
            ' same employee is not opened twice.
            For Each dopistoj In Application.OpenForms

                If dopistoj.Name = "Vkadri" Then

                    f = DirectCast(dopistoj, Vkadri)

                    ' In Visual Basic, True is -1, so -TopLevel is 1 for a separate window and 0
                    ' for the embedded frmPV, which is never matched here. Because And evaluates
                    ' both sides, an empty pidepa matches a separate card whose code box is empty.
                    If f.oznaka.Text = pidepa And -f.TopLevel <> 0 Then
                        f.WindowState = FormWindowState.Normal
                        f.BringToFront()
                        Exit Sub
                    End If

                End If
            Next

            ' Every new card gets the same dataset and adapter, so edits made on it reach
            ' sqlupdate through the same binding.
            frmodprt = New Vkadri(dsTABELA, DAtabela)

            If pidepa = "" Then
                TABELABindingSource.RemoveFilter()
                TABELABindingSource.RemoveSort()
                DodajVrstico(TABELABindingSource)
                ' Remembering the window lets the guard at the top of this method and the grid's
                ' focus handler find the new row's card.
                frmVNovi = frmodprt
            End If

            ' The card is given whatever row is current at this point.
            frmodprt.rs = TABELABindingSource.Current

            frmodprt.Show()
        End If
    End Sub

    ''' <summary>
    ''' MouseDown is handled together with GotFocus, so a click on a row that does not move the
    ''' focus still checks the new card.
    ''' </summary>
    Private Sub DGtabela_gotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGtabela.GotFocus, DGtabela.MouseDown


            If Not (IsNothing(frmVNovi)) Then

                ' The comparison is on strings, so an empty code box counts as blank. The card is
                ' then closed and disposed, and the grid goes on without it.
                If frmVNovi.oznaka.Text <= " " Then

                    frmVNovi.Close()
                    frmVNovi.Dispose()

                ElseIf frmVNovi.Visible AndAlso frmVNovi.rs.IsNew AndAlso Not frmVNovi.kontrola(True) Then
                    ' A number another employee has (the card's own message): the list cannot end the row
                    ' with it, so the row leaves the list with what is typed; the card adds it when saved,
                    ' and comes forward again once the click is done, its number to be corrected.
                    Dim vrednosti() As Object = frmVNovi.rs.Row.ItemArray
                    frmVNovi.rs.CancelEdit()
                    frmVNovi.rs.Row.ItemArray = vrednosti
                    frmVNovi.BeginInvoke(New MethodInvoker(AddressOf frmVNovi.Activate))

                ElseIf frmVNovi.Visible AndAlso IsDBNull(frmVNovi.rs("oznaka")) Then
                    ' A number typed and its box not left goes into the row: the list moving on ends the
                    ' row, which the table does not allow without its number. A click counts as the focus:
                    ' Mono gives the grid no GotFocus when its window is chosen again by a click on a row.
                    WNDATA.SetText(frmVNovi.oznaka, frmVNovi.oznaka.Text)
                End If

            End If


    End Sub

    ''' <summary>
    ''' The search works only while the grid is read-only, that is, in browse mode.
    ''' </summary>
    Private Sub DGtabela_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGtabela.KeyPress

        ' PREGLED

        If DGtabela.ReadOnly Then

            ' Printable characters extend the search text. Any control character, such as
            ' Backspace or Enter, clears it.
            If e.KeyChar >= " " Then

                ' DateDiff counts whole-second boundaries crossed. For example, keys at 10:00:00.9
                ' and 10:00:02.1 give 2, so a new search text begins; keys at 10:00:00.9 and
                ' 10:00:01.1 give 1, so the text is extended.
                If iscitext.Text = "" Or DateDiff(DateInterval.Second, Zadnji_cas, Now) > 1 Then
                    iscitext.Text = e.KeyChar
                Else
                    iscitext.Text += e.KeyChar
                End If

                ' Each key press restarts the 500 ms timer, and the search itself is left to the
                ' tick.
                Me.Timer1.Interval = 500
                Me.Timer1.Enabled = True
                Zadnji_cas = Now
            Else
                iscitext.Text = ""
            End If

        End If

    End Sub

    ''' <summary>
    ''' A tick that finds new text searches for it. A tick that finds the same text as the last
    ''' search means no key came in between, so the timer stops and both texts are cleared. For
    ''' example, typing "ab" quickly gives one search for "ab", and the next tick ends the search.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If iscitext.Text <> Zadnji_iscitext Then
            Zadnji_iscitext = iscitext.Text
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc)
        Else
            Me.Timer1.Enabled = False
            iscitext.Text = ""
            Zadnji_iscitext = ""
        End If
    End Sub

    ''' <summary>
    ''' Turns the embedded card panel on or off.
    ''' </summary>
    Private Sub Chkpostavke_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkpostavke.CheckedChanged
        If Chkpostavke.Checked And Not PanelPostavke.Visible Then

            ' When the window is normal, it is maximized, and the Resize handler then sets the
            ' panel height because the box is already checked.
            If Me.WindowState = FormWindowState.Normal Then
                Me.WindowState = FormWindowState.Maximized
            Else

                ' The height rule is the same as in the Resize handler: 560 on forms taller than
                ' 900, otherwise 300 less than the form. For example, a form 800 high gets a panel
                ' 500 high.
                If Me.Height > 900 Then
                    PanelPostavke.Height = 560
                Else
                    PanelPostavke.Height = Me.Height - 300

                End If

            End If

            PanelPostavke.Visible = True

            Pokazipostavko()

            Try
                ' Scrolls the current row into view when the panel covers it. If there is no
                ' current row, the resulting exception is ignored.
                If Not DGtabela.CurrentRow.Displayed Then
                    If DGtabela.FirstDisplayedScrollingRowIndex >= 0 Then
                        DGtabela.FirstDisplayedScrollingRowIndex = DGtabela.CurrentRow.Index
                    End If
                End If
            Catch ex As Exception
                'Ignore errors at this point.
            End Try

        ElseIf Not Chkpostavke.Checked Then

            If Not IsNothing(frmPV) Then

                frmPV.Close()
                ' Close can leave the card undisposed. In that case the box is checked again,
                ' which raises this handler once more; because the panel is still visible, nothing
                ' else happens.
                If frmPV.IsDisposed Then
                    frmPV.Dispose()
                    frmPV = Nothing
                    PanelPostavke.Visible = False
                Else
                    Me.Chkpostavke.Checked = True
                End If

            End If

            DGtabela.Focus()

        End If

    End Sub

    ''' <summary>
    ''' The first call builds the embedded card as a borderless child of the panel. Later calls only
    ''' rebind it to the current row. Both paths call initzap(False), whereas a new row in Pokazizap
    ''' uses initzap(True).
    ''' </summary>
    Sub Pokazipostavko()

        If IsNothing(frmPV) Then
            frmPV = New Vkadri(dsTABELA, DAtabela)
            frmPV.TopLevel = False
            frmPV.ControlBox = False
            frmPV.ShowInTaskbar = False
            frmPV.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelPostavke.Controls.Add(frmPV)
            frmPV.rs = TABELABindingSource.Current
            frmPV.Show()
            frmPV.initzap(False)
            ' After the card is shown, the focus is returned to the grid, so the keyboard stays on
            ' the list.
            DGtabela.Focus()
        Else
            frmPV.rs = TABELABindingSource.Current
            frmPV.bindzap()
            frmPV.initzap(False)
        End If

                
    End Sub
    
    Private Sub TABELABindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TABELABindingSource.PositionChanged
        If Chkpostavke.Checked Then
            ' Mono raises PositionChanged with the position still -1 when the rows come back (a filter
            ' removed); Current throws then, and the list would stay empty with no current row.
            If TABELABindingSource.Position >= 0 AndAlso Not IsNothing(TABELABindingSource.Current) Then
                Pokazipostavko()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resizes the panel by the same height rule while it is shown.
    ''' </summary>
    Private Sub sifzap_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Chkpostavke.Checked Then
            If Me.Height > 900 Then
                PanelPostavke.Height = 560
            Else
                PanelPostavke.Height = Me.Height - 300
            End If
        End If
    End Sub
    ''' <summary>
    ''' All four relation boxes reload the list. The envelope query reads the same boxes.
    ''' </summary>
    Private Sub CheckBoxD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxD.Click, CheckBoxZ.Click, CheckBoxP.Click, CheckBoxN.Click
        odpriDS()
    End Sub

    Private Sub ButtonStimulacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStimulacije.Click
        ' Needs a current row whose code is not blank. A blank code would open the stimulation
        ' form for no employee.
        If Not IsNothing(TABELABindingSource.Current) AndAlso Fnc(TABELABindingSource.Current("oznaka")) > " " Then

            Dim frmSS As New sifdelproc(TABELABindingSource.Current("oznaka"))
            frmSS.Show()

        End If
    End Sub

    Private Sub Gumbodtegdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbodtegdel.Click
        If Not IsNothing(TABELABindingSource.Current) AndAlso Fnc(TABELABindingSource.Current("oznaka")) > " " Then

            Dim frmSS As New sifodtegdel(TABELABindingSource.Current("oznaka"))
            frmSS.Show()

        End If
    End Sub

    Private Sub Buttonvzdrzevani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonvzdrzevani.Click

        If Not IsNothing(TABELABindingSource.Current) AndAlso Fnc(TABELABindingSource.Current("oznaka")) > " " Then


            ' This form opens as a modal dialog, so the list cannot change while it is open.
            Dim frmvzdrz As New sifvzdrzevani(Fnc(TABELABindingSource.Current("oznaka")))

            frmvzdrz.ShowDialog()

        End If
    End Sub

    Private Sub ToolUvoz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolUvoz.Click
        Dim frm As New VprenosSIF(TABELABindingSource, DGtabela, Me.Name)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The ident is read before the dialog because the code may change there. After the reload, the
    ''' row is found again by ident.
    ''' </summary>
    Private Sub ToolStripButtonSprmeniSifro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSprmeniSifro.Click
        If Not IsNothing(TABELABindingSource) AndAlso Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("ident")) Then
                If Not IsDBNull(TABELABindingSource.Current("oznaka")) Then
                    Dim ident, indpoz As Integer
                    Dim sprememba As FrmSpremembaOznake

                    ident = TABELABindingSource.Current("ident")

                    sprememba = New FrmSpremembaOznake(TABELABindingSource.Current("oznaka"))
                    sprememba.ShowDialog()

                    odpriDS()
                    indpoz = TABELABindingSource.Find("ident", ident)
                    If indpoz > 0 Then
                        TABELABindingSource.Position = indpoz
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButtonkuverta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonkuverta.Click
        ' Builds the list of recipients from the table directly, not from the grid.
        Dim ime As String = "select Oznaka as Idepa,Priimek + ' ' + ime as Naziv,Ulica, Posta,Kraj,Email,Telefon from sifzaposleni "
        Dim dt As System.Data.DataTable, sstr As String = ""

        ' Each unchecked box adds a razmerje exclusion through SqlWHEREand. When all four boxes
        ' are checked, sstr stays empty and every employee is selected.
        If Not CheckBoxD.Checked Then
            sstr = CYTEREN.SqlWHEREand(sstr, " razmerje<>'D' ")
        End If

        If Not CheckBoxP.Checked Then
            sstr = CYTEREN.SqlWHEREand(sstr, " razmerje<>'P' ")
        End If

        If Not CheckBoxZ.Checked Then
            sstr = CYTEREN.SqlWHEREand(sstr, "razmerje<>'Z' ")
        End If

        If Not CheckBoxN.Checked Then
            sstr = CYTEREN.SqlWHEREand(sstr, "  razmerje<>'N' ")
        End If

        ime &= sstr

        dt = CYTEREN.getdt(ocnod, ime)

        Dim frm As New sifDopisi(dt)
        frm.Show()

    End Sub

    Private Sub ButtonPrijave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrijave.Click
        If Not IsNothing(TABELABindingSource.Current) AndAlso Fnc(TABELABindingSource.Current("oznaka")) > " " Then

            Dim frm As New sifprijave(Fnc(TABELABindingSource.Current("oznaka")))
            frm.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Sets razmerje to N and aktiven to false for active employees who have a leaving date, and
    ''' reports the count.
    ''' </summary>
    Private Sub ToolStripButtonOznaciNeaktivne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOznaciNeaktivne.Click
        Dim stev As Integer = 0
        Dim odgovor As String, ttrow As DataRow
        Dim dt As DataTable
        Dim ss As String = ""

        ' The default button is the second one, No, so only an explicit Yes runs the update.
        If MessageBox.Show("Izbrali ste označitev vseh delavcev, ki imajo vnesen datum izstopa,kot neaktivne." _
               & ControlChars.CrLf & "Ste prepričani, da želite nadaljevati?", _
                  "Prenos zneskov v osnovne plače", _
                   MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
                                                                                 DialogResult.Yes Then


            ss = "select oznaka,odhod,razmerje,aktiven from sifzaposleni " _
            & "where aktiven<>0 "

            ' With both boxes filled, the run covers the code range from Zap0 to Zap1. With only
            ' Zap0, it covers that one code; for example, Zap0 "100" adds oznaka ='100'. With only
            ' Zap1 filled, no limit is applied. Quotes are doubled so that a code can contain an
            ' apostrophe.
            If Zap1.Text > " " And Zap0.Text > " " Then
                ss = ss & " and oznaka >='" & Replace(Zap0.Text, "'", "''") & "' and oznaka <='" & Replace(Zap1.Text, "'", "''") & "'"
            ElseIf Zap0.Text > " " Then
                ss = ss & " and oznaka ='" & Replace(Zap0.Text, "'", "''") & "'"
            End If

            dt = CYTEREN.getdt(ocnod, ss)

            If Not IsNothing(dt) Then

                SetHourglass()

                For Each ttrow In dt.Rows
                    ' Rows with no leaving date are skipped and are not counted.
                    If Not IsnullE(ttrow("odhod")) Then


                        stev += 1
                        CYTEREN.updateDR(ocnod, "sifzaposleni", _
                                    New String() {"razmerje", "aktiven"}, New Object() {"N", False}, _
                                      "where oznaka=" & SqlStr(ttrow("oznaka")))

                    End If
                Next

                odpriDS()
                Setnormal()

            End If

            ' The message is also shown when no table came back, with a count of 0. Str puts a
            ' space before a non-negative number, for example " 3".
            odgovor = MsgBox("Število novo označenih neaktivnih:" & Str(stev), , "Opravilo je končano")

        End If
    End Sub

    ''' <summary>
    ''' Leaving either range box reloads the list.
    ''' </summary>
    Private Sub Zap0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zap1.Validated, Zap0.Validated
        odpriDS()
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' This is a string comparison, so "01" to "03" pass, while "04" and "10" do not.
        If M_nivo <= "03" Then

            If Not IsNothing(ocnODlog) Then
                Dim sif As String = ""
                If Not IsNothing(TABELABindingSource.Current) Then
                    sif = Fnc(TABELABindingSource.Current("oznaka"))
                End If
                Dim zgodovina As New sifzgodovinaTAB("OD", ocnODlog, "sifzaposleni", "oznaka", _
                                                     "priimek", "Šifra zaposlenega", sif, "")
                zgodovina.Show()
            End If

        End If

    End Sub

    Private Sub ButtonRekdetajli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The dialog is modal, so the reload runs after it is closed.
    ''' </summary>
    Private Sub ToolStripButtonPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPovezani.Click
        VprenosPovezani.ShowDialog()
        odpriDS()
    End Sub
End Class
