' Deletes all data tied to one settlement date and launches detail forms for that date, all keyed
' on the "datumo" column of the current row in TABELABindingSource. The delete handler runs
' several SQL statements on ocnod, logs rows to ocnODlog first when that connection exists, and
' then removes the grid row and saves through sqlupdate. ProcessCmdKey turns Enter into row
' handling or a Tab between cells. A double-click on the first grid column switches the row's
' "dgcolstatus" between locked "Z" and blank, and the delete handler refuses to run while that
' status is "Z".
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButtonBrisi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonBrisi.Click
        Dim odg As String = ""
        Dim sSQL As String
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dtl As DataTable 'za log tabele
        Dim drl As DataRow
        Dim poz As Integer
        ' Every branch that does not delete cancels any pending edit on the current row, so a
        ' missing row or a null date leaves the grid unchanged.
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("DATUMO")) Then
                ' A row with status "Z" is locked and cannot be deleted until the first-column
                ' double-click unlocks it.
                If Fnc(TABELABindingSource.Current("status")) = "Z" Then
                    odg = MsgBox("Obračun je zaklenjen!", MsgBoxStyle.OkOnly, "Napaka")
                    Exit Sub
                End If
                sSQL = "Select * from prometp where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                ' Rows in prometp for this date only raise a warning and do not stop the delete;
                ' whether anything is removed depends on the OK/Cancel answer that follows.
                If Najdiv(ocnod, sSQL) Then odg = MsgBox("Obračun ni storniran!", MsgBoxStyle.OkOnly, "Opozorilo!")
                If MsgBox("Res želiš izbrisati vse podatke za obračun (plačila, dodatke)?", MsgBoxStyle.OkCancel, "Pozor,pozor!") = MsgBoxResult.Ok Then
                    SetHourglass()
                    ' Rows are passed to Pisi_DBlog before the matching DELETE runs, because once
                    ' the statement executes they can no longer be read back for logging.
                    If Not IsNothing(ocnODlog) Then
                        dt = getdt(ocnod, "select * from prometvp  where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo")))
                        For Each dr In dt.Rows
                            Pisi_DBlog(ocnODlog, "PROMETVP", StatementType.Delete, dr, True)
                        Next
                    End If
                    ' The detail tables prometvp, prometp and prometo are cleared for the same
                    ' date value, built by sqlDatevalue for the ocnod connection.
                    sSQL = "delete from prometvp where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                    CNexecute(ocnod, sSQL)
                    sSQL = "delete from prometp where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                    CNexecute(ocnod, sSQL)
                    sSQL = "delete from prometo where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                    CNexecute(ocnod, sSQL)

                    If Not IsNothing(ocnODlog) Then
                        dtl = getdt(ocnod, "select * from prometd  where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo")))
                        For Each drl In dtl.Rows
                            Pisi_DBlog(ocnODlog, "PROMETD", StatementType.Delete, drl, True)
                        Next
                    End If
                    sSQL = "delete from prometd where datumo=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                    CNexecute(ocnod, sSQL)
                    ' ODPP matches on its "datum" column rather than "datumo", using the same
                    ' settlement date.
                    sSQL = "delete from ODPP where datum=" & sqlDatevalue(ocnod, TABELABindingSource.Current("datumo"))
                    CNexecute(ocnod, sSQL)
                    Setnormal()
                    Try
                        ' CancelEdit and DoEvents can move the binding source, so the position is
                        ' saved first and the row is deleted only if the position is unchanged,
                        ' which keeps a neighbouring row from being removed; sqlupdate then saves
                        ' the change.
                        poz = TABELABindingSource.Position
                        If poz >= 0 Then
                            TABELABindingSource.CancelEdit()
                            Application.DoEvents()
                            If TABELABindingSource.Position = poz Then
                                TABELABindingSource.Current.row.delete()
                            End If
                            sqlupdate()
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try

                    odg = MsgBox("Obračunski podatki so izbrisani", , "Opravilo je končano.")
                End If
            Else
                TABELABindingSource.CancelEdit()
            End If
        Else
            TABELABindingSource.CancelEdit()
        End If
        DGtabela.Focus()
    End Sub

    Private Sub delitevstrm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles delitevstrm.Click
        ' The allocation form opens with the current row's date when one exists; otherwise it
        ' opens through its parameterless constructor.
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                Dim sifd As New sifdelstrm(TABELABindingSource.Current("datumo"))
                sifd.Show()
            Else
                Dim sifd As New sifdelstrm
                sifd.Show()
            End If
        Else
            Dim sifd As New sifdelstrm
            sifd.Show()
        End If
    End Sub

    ''' <summary>
    ''' These buttons open their forms only when a row with a non-null date is selected, and do
    ''' nothing otherwise.
    ''' </summary>
    Private Sub ToolStripButtonDPZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonDPZ.Click
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                Dim s As New Sifpokpregled(TABELABindingSource.Current("datumo"))
                s.Show()
            End If
        End If
    End Sub

    Private Sub ToolStripButtonPromet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonPromet.Click
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                Dim sifp As New sifprometa(TABELABindingSource.Current("datumo"))
                sifp.Show()
            End If
        End If
    End Sub


    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim m_KeyCode As Keys = CType(msg.WParam.ToInt32, Keys)
        ProcessCmdKey = False
        If keyData = Keys.Enter AndAlso DGtabela.Focused Then DGTabelaKeyDown(DGtabela, New KeyEventArgs(keyData)) : Return True ' Mono's grid also moves down after a KeyDown that handled Enter
        ' While a grid cell is being edited, Enter is turned into Tab so the edit moves to the
        ' next cell instead of the next row; returning True stops the base class from handling the
        ' key as well.
        If (m_KeyCode = Keys.Enter Or m_KeyCode = Keys.Return) AndAlso _
                                      Me.ActiveControl.GetType.Name = _
                           "DataGridViewTextBoxEditingControl" Then
            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Double-clicking column 0 toggles the lock: status "S" only beeps, "Z" unlocks after a Yes
    ''' answer (No and Cancel leave it locked), and any other value becomes "Z" with the row set
    ''' read-only.
    ''' </summary>
    Private Sub DGtabela_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellDoubleClick
        If e.ColumnIndex = 0 Then

            If Fnc(DGtabela.CurrentRow.Cells("dgcolstatus").Value) <> "S" Then
                If Fnc(DGtabela.CurrentRow.Cells("dgcolstatus").Value) = "Z" Then
                    If MsgBox("Ste prepričani, da želite odkleniti  zaklenjen obračun?", _
                           MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then

                        DGtabela.CurrentRow.Cells("dgcolstatus").Value = ""
                        ' EndEdit commits the new status value from the cell to the bound row.
                        DGtabela.EndEdit()
                        DGtabela.CurrentRow.ReadOnly = False
                    End If
                Else
                    DGtabela.CurrentRow.Cells("dgcolstatus").Value = "Z"
                    DGtabela.EndEdit()
                    DGtabela.CurrentRow.ReadOnly = True
                End If

            Else
                Beep()
            End If
        End If
    End Sub

End Class
