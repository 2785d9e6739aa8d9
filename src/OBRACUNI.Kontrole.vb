' Validates edits in the period grid DGtabela and keeps related data in line with them. When the
' period date is edited, the code rejects text that is no date, years before 1850 and dates
' already used by another row. When an existing period is re-dated and rows exist under the old
' date, it can move every dependent table to the new date inside one transaction. It then fills
' empty fields with defaults, and for a new period it copies parameters from the latest earlier
' period. The other date columns and the type code get simpler checks, and DataError covers text
' the grid cannot parse before CellValidating runs.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mime.MediaTypeNames
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Imports System.Data.OleDb

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub Dgtabela_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim Cell As DataGridViewCell
        Cell = Me.DGtabela.Item(e.ColumnIndex, e.RowIndex)
        ' Checks run only for a cell that is being edited, so moving through cells without typing
        ' triggers nothing; cur is the editor control whose Text is what the user typed.
        If Cell.IsInEditMode = True Then
            Dim aktrow As Integer
            Dim najden As Integer
            Dim cur As Control
            Dim dat1, dat2 As Date
            Dim drkop As DataRow
            Dim drt As Object
            Dim pm As Decimal
            cur = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcoldatumo"
                    ' Text that is no date first goes through vDATUM, and the result is written
                    ' back so that the check below and the stored value both use the reformatted
                    ' text.
                    If Not IsDate(cur.Text) Then cur.Text = vDATUM(cur.Text)
                    If Not IsDate(cur.Text) OrElse Year(DateValue(cur.Text)) < 1850 Then
                        MsgBox("Vnesi dan, mesec in leto obračuna (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True

                    Else
                        aktrow = Me.DGtabela.CurrentCellAddress.Y
                        ' Find gives the index of a row with this date or a negative number; a
                        ' match on the row being edited is allowed, so re-entering the same date
                        ' is not a duplicate.
                        najden = Me.TABELABindingSource.Find("datumo", cur.Text)
                        If najden >= 0 AndAlso najden <> aktrow Then
                            MsgBox("Obračun na ta dan že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        Else
                            ' pm is set to 1 here and is only cleared on the tocka line below, so
                            ' it marks whether this row had no point value yet.
                            pm = 1
                            ' A row with no DATUMO yet is a new period, so there is nothing to
                            ' move; only a change of an existing date reaches the transfer
                            ' question.
                            If Not IsDBNull(TABELABindingSource.Current.item("DATUMO")) Then
                                dat1 = CDate(TABELABindingSource.Current.item("DATUMO"))
                                dat2 = DateValue(cur.Text)
                                ' The transfer is offered only when the date really changes and
                                ' either PROMETVP or PROMETd holds rows under the old date, as
                                ' reported by WNDATA.Najdiv.
                                If dat1 <> dat2 AndAlso (WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("SELECT  top 1 DATUMO FROM PROMETVP WHERE DATUMO=@datumo ", dat1)) OrElse WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("SELECT  top 1 DATUMO FROM PROMETd WHERE DATUMO=@datumo ", dat1))) Then

                                    If MsgBox("Ali želite prenesti vse podatke na novi datum?", MsgBoxStyle.YesNo, "Sprememba datuma") = MsgBoxResult.Yes Then ' prenos na nov datum
                                        Call vbmir.SetHourglass()
                                        Try
                                            ' Every update below runs on the same transaction drt,
                                            ' so either all tables move to dat2 or, when one
                                            ' update fails, the rollback in Catch leaves all of
                                            ' them on dat1.
                                            drt = WNDATA.BeginTrans(WNDATA.ocnod)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "prometvp", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt) ' prenasam datume iz vp
                                            Call WNDATA.updateDR(WNDATA.ocnod, "prometP", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "promeTD", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "prometO", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "STRMprometvp", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "STRMprometp", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "STRMprometD", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            Call WNDATA.updateDR(WNDATA.ocnod, "STRMprometo", New String() {"DATUMO"}, New Object() {dat2}, "where  DATUMO=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)
                                            ' ODPP keys its rows on DATUM rather than DATUMO, so
                                            ' the column name differs from the other tables.
                                            Call WNDATA.updateDR(WNDATA.ocnod, "ODPP", New String() {"DATUM"}, New Object() {dat2}, "where  DATUM=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat1), drt)

                                            ' Commit comes only after all nine tables are updated;
                                            ' the Finally block restores the cursor whether the
                                            ' commit succeeds or the exception is rethrown.
                                            Call WNDATA.CommitTrans(drt)
                                        Catch
                                            If drt IsNot Nothing Then WNDATA.RollbackTrans(drt)
                                            Throw
                                        Finally
                                            Call vbmir.Setnormal()
                                        End Try
                                    End If
                                End If
                            End If
                            ' Each empty field receives a default value, and fields that already
                            ' hold values keep them.
                            If vbmir.IsnullE(TABELABindingSource.Current.item("tip")) Then TABELABindingSource.Current.item("tip") = "P"
                            If vbmir.IsnullE(TABELABindingSource.Current.item("opis")) Then TABELABindingSource.Current.item("opis") = "PLAČA"
                            ' Both statements belong to the single-line If, so pm becomes 0 only
                            ' when tocka was empty. Example: new row with tocka empty gives tocka
                            ' = 1 and pm = 0, so the copy below runs; a row that already had tocka
                            ' keeps pm = 1 and skips it.
                            If vbmir.IsnullE(TABELABindingSource.Current.item("tocka")) Then TABELABindingSource.Current.item("tocka") = pm : pm = Nothing
                            If vbmir.IsnullE(TABELABindingSource.Current.item("nacindoh")) Then TABELABindingSource.Current.item("nacindoh") = "L"
                            If vbmir.IsnullE(TABELABindingSource.Current.item("odtegljaji")) Then TABELABindingSource.Current.item("odtegljaji") = "D"
                            If vbmir.IsnullE(TABELABindingSource.Current.item("vpmbod")) Then TABELABindingSource.Current.item("vpmbod") = "RI"
                            If vbmir.IsnullE(TABELABindingSource.Current.item("indref")) Then TABELABindingSource.Current.item("indref") = 100
                            If vbmir.IsnullE(TABELABindingSource.Current.item("pppm")) Then TABELABindingSource.Current.item("pppm") = 0
                            If vbmir.IsnullE(TABELABindingSource.Current.item("mp")) Then TABELABindingSource.Current.item("mp") = 0
                            ' minpokosn is touched only when WNDATA.Jefield reports that column on
                            ' the row, so the code works with tables that lack it.
                            If WNDATA.Jefield(TABELABindingSource.Current, "MINPOKOSN") AndAlso IsDBNull(TABELABindingSource.Current.item("minpokosn")) Then TABELABindingSource.Current.item("minpokosn") = 0
                            If pm = 0 Then
                                'kopiram še ostale točke in parametre iz zadnjega obračuna
                                drkop = Nothing
                                ' The source is the single DATUMOBR row with the greatest DATUMO
                                ' before the new date; when no earlier period exists, the defaults
                                ' set above stay.
                                If WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("SELECT  top 1  * FROM DATUMOBR WHERE DATUMO<@datumo order by datumo desc ", DateValue(cur.Text)), drkop) Then
                                    ' tocka is overwritten without a check, replacing the default
                                    ' of 1 set just above; mp is replaced only when it is still 0,
                                    ' and the other fields only when they are empty.
                                    TABELABindingSource.Current.item("tocka") = drkop.Item("TOCKA")
                                    If vbmir.Fn(TABELABindingSource.Current.item("mp")) = 0 Then TABELABindingSource.Current.item("mp") = drkop.Item("MP")
                                    If vbmir.IsnullE(TABELABindingSource.Current.item("PBOD")) Then TABELABindingSource.Current.item("PBOD") = drkop.Item("PBOD")
                                    If vbmir.IsnullE(TABELABindingSource.Current.item("MBOD")) Then TABELABindingSource.Current.item("MBOD") = drkop.Item("MBOD")
                                    If vbmir.IsnullE(TABELABindingSource.Current.item("KOEFTEDNOVFIX")) Then TABELABindingSource.Current.item("KOEFTEDNOVFIX") = drkop.Item("KOEFTEDNOVFIX")
                                    If vbmir.IsnullE(TABELABindingSource.Current.item("DELEZRAZLIKE")) Then TABELABindingSource.Current.item("DELEZRAZLIKE") = drkop.Item("DELEZRAZLIKE")
                                    If WNDATA.Jefield(TABELABindingSource.Current, "MINPOKOSN") Then TABELABindingSource.Current.item("minpokosn") = drkop.Item("minpokosn")
                                End If
                            End If
                            ' Refresh makes the values written to the bound row show in the grid
                            ' at once.
                            Me.DGtabela.Refresh()
                        End If
                    End If
                Case "dgcoldatumi"
                    ' An empty entry clears this optional date to DBNull and leaves at once, so no
                    ' date message appears and the edit is cancelled rather than validated.
                    If cur.Text = "" Then DGtabela.CancelEdit() : Cell.Value = DBNull.Value : Exit Sub
                    If Not IsDate(cur.Text) Then MsgBox("Vnesi dan, mesec in leto izplačila plače (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo") : e.Cancel = True
                Case "dgcoldatump"
                    If cur.Text = "" Then DGtabela.CancelEdit() : Cell.Value = DBNull.Value : Exit Sub
                    If Not IsDate(cur.Text) Then MsgBox("Vnesi dan, mesec in leto plačila prispevkov (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo") : e.Cancel = True
                Case "dgcolpredobracun"
                    If cur.Text = "" Then DGtabela.CancelEdit() : Cell.Value = DBNull.Value : Exit Sub
                    If Not IsDate(cur.Text) Then MsgBox("Vnesi dan, mesec in leto predhodnega obračuna (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo") : e.Cancel = True
                ' The type code must be one of exactly six letters, P, K, R, D, A or N; an empty
                ' code is refused with its own message before that test.
                Case "dgcoltip"
                    If cur.Text = "" Then
                        MsgBox("Vnesi vrsto obračuna (P-Plača/R-regres/D-Drugo/N-Neobdavčeno) !", MsgBoxStyle.Exclamation, "Opozorilo") : e.Cancel = True : Exit Sub
                    ElseIf Not (cur.Text = "P" Or cur.Text = "K" Or cur.Text = "R" Or cur.Text = "D" Or cur.Text = "A" Or cur.Text = "N") Then
                        MsgBox("Napačna vrsta obračuna - vnesi P-Plača/R-regres/D-Drugo/N-Neobdavčeno!", MsgBoxStyle.Exclamation, "Opozorilo") : e.Cancel = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only the four date columns get handling here; errors in any other column pass through with
    ''' no message.
    ''' </summary>
    Private Sub DGtabela_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGtabela.DataError
        ' Mono's grid parses the typed text before CellValidating: text that is no date ends here. The
        ' period's date goes through vDATUM first, as in CellValidating, and is ended again (the grid
        ' then runs CellValidating on it); other text gets the message its column has in CellValidating.
        Dim cur As Control = DGtabela.EditingControl
        Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Case "dgcoldatumo"
                ' cur is checked for Nothing before its Text is read; after vDATUM rewrites the
                ' text, EndEdit sends the value back through CellValidating, where the year and
                ' duplicate checks still apply.
                If cur IsNot Nothing AndAlso IsDate(vDATUM(cur.Text)) Then cur.Text = vDATUM(cur.Text) : DGtabela.EndEdit() Else MsgBox("Vnesi dan, mesec in leto obračuna (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo")
            Case "dgcoldatumi" : MsgBox("Vnesi dan, mesec in leto izplačila plače (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo")
            Case "dgcoldatump" : MsgBox("Vnesi dan, mesec in leto plačila prispevkov (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo")
            Case "dgcolpredobracun" : MsgBox("Vnesi dan, mesec in leto predhodnega obračuna (dd.mm.ll) !", MsgBoxStyle.Exclamation, "Opozorilo")
        End Select
    End Sub

End Class
