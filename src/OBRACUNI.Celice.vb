' Fills in and tidies the payroll grid's data as it is typed. When a code in the dgcoltip column
' is validated, default description, income-method, deduction and basis values are written into
' the bound current row. vDATUM expands short date entries to dd.MM.yyyy using today's month and
' year. Each text editor is limited to its bound field's size, and the sixth column is forced to
' upper case.
Option Explicit On

Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub DGtabela_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellValidated

        Dim cell As DataGridViewCell
        cell = DGtabela.Item(e.ColumnIndex, e.RowIndex)
        ' Only runs while the editor is still open, so the typed code is read from the editing
        ' control rather than from the committed cell value.
        If cell.IsInEditMode Then
            Dim ed As Control = DGtabela.EditingControl
            Dim CurrentColName As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Select Case CurrentColName
                Case "dgcoltip"
                    ' P and K get the same defaults. Any other code leaves the row unchanged.
                    ' Refresh repaints the grid so the new values show at once.
                    If ed.Text = "P" Or ed.Text = "K" Then
                        TABELABindingSource.Current("opis") = "PLAČA"
                        TABELABindingSource.Current("nacindoh") = "L"
                        TABELABindingSource.Current("odtegljaji") = "D"
                        TABELABindingSource.Current("vpmbod") = "RI"
                        DGtabela.Refresh()
                    ElseIf ed.Text = "A" Then
                        TABELABindingSource.Current("opis") = "AKONTACIJA"
                        TABELABindingSource.Current("nacindoh") = "L"
                        TABELABindingSource.Current("odtegljaji") = "N"
                        TABELABindingSource.Current("vpmbod") = "RI"
                        DGtabela.Refresh()
                    ElseIf ed.Text = "R" Then
                        TABELABindingSource.Current("opis") = "REGRES"
                        TABELABindingSource.Current("nacindoh") = "K"
                        TABELABindingSource.Current("odtegljaji") = "N"
                        TABELABindingSource.Current("vpmbod") = "DI"
                        DGtabela.Refresh()
                    ElseIf ed.Text = "D" Then
                        TABELABindingSource.Current("opis") = "DRUGO IZPLAČILO"
                        TABELABindingSource.Current("nacindoh") = "K"
                        TABELABindingSource.Current("odtegljaji") = "N"
                        TABELABindingSource.Current("vpmbod") = "II"
                        DGtabela.Refresh()
                    ElseIf ed.Text = "N" Then
                        TABELABindingSource.Current("opis") = "NEOBDAVČENO IZPLAČILO"
                        TABELABindingSource.Current("nacindoh") = "L"
                        TABELABindingSource.Current("odtegljaji") = "N"
                        TABELABindingSource.Current("vpmbod") = "II"
                        DGtabela.Refresh()
                    End If
            End Select
        End If
    End Sub

    Public Function vDATUM(ByVal TDATUM As String) As String
        TDATUM = TDATUM.Trim
        ' A lone day such as "5" or "5." becomes "05", so the length checks below see two
        ' characters.
        If Len(TDATUM) = 1 Or (Len(TDATUM) = 2 And Microsoft.VisualBasic.Right(TDATUM, 1) = ".") Then
            TDATUM = "0" + TDATUM.TrimEnd("."c)
        End If

        ' "05" gives "05.MM.yyyy", and "12.03" gives "12.03.yyyy". "120324" has no dot and becomes
        ' "12.03.24". "12.03." gets the year appended. Lengths 3 and 4, and dotted input longer
        ' than six characters, come back only trimmed.
        If Len(TDATUM) = 2 Then
            TDATUM = TDATUM & "." & Format(Month(Today), "00") & "." & Year(Today)
        ElseIf Len(TDATUM) = 5 Then
            TDATUM = TDATUM & "." & Year(Today)
        ElseIf Len(TDATUM) >= 6 Then
            If InStr(TDATUM, ".") = 0 Then
                TDATUM = Microsoft.VisualBasic.Left(TDATUM, 2) & "." & Mid(TDATUM, 3, 2) & "." & Mid(TDATUM, 5)
            ElseIf Len(TDATUM) = 6 Then
                TDATUM = TDATUM & Year(Today)
            End If
        End If
        vDATUM = TDATUM
    End Function

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If Not tb Is Nothing Then
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' Matches the column by position, not by name. Casing is reset to Normal otherwise,
            ' because the grid may reuse the same editing TextBox across columns.
            If DGtabela.CurrentCell.ColumnIndex = 5 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

End Class
