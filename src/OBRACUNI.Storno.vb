' Reverses a payroll run for one employee or a range of employees. Storniraj checks the run
' selected in TABELABindingSource, asks for confirmation, loads the chosen employees and walks
' them through a Frmstatus progress form. For each employee it calls stornodelavec, which resets
' or deletes that employee's rows for the run date across several tables and restores deduction
' balances. Both methods read the run date from the same current row. The loop stops early when
' vbmir.STAcancel is set, and the run is marked "S" only when the loop was not cancelled.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

#Region "Definicije"
#End Region

#Region "Stornomamo obracun"
    Private Sub Storniraj()
        Dim delavstvo As DataTable
        Dim rsdel As DataRowView
        Dim sqls As String
        Dim frmstat As Frmstatus
        Dim ststornirano As Integer
        Dim msg As String
        Dim zahtevano As Boolean
        ststornirano = 0
        msg = ""
        zahtevano = False
        ' A reversal needs a run date because every delete and update in stornodelavec filters on
        ' it.
        If vbmir.IsnullE(TABELABindingSource.Current("datumo")) Then
            msg = MsgBox("Za akcijo je potreben vnos datuma obračuna!", , "Napaka")
            Exit Sub
        End If
        ' Status "Z" blocks any change to the run.
        If vbmir.Fnc(TABELABindingSource.Current("status")) = "Z" Then
            msg = MsgBox("Obračun je zaklenjen!", , "Napaka")
            Exit Sub
        End If

        ' When the selected run is not the last row and the first question was confirmed, the answer
        ' to this second question also has to be confirmed before the reversal goes ahead.
        zahtevano = MsgBox("Res želiš stornirati obračun?", MsgBoxStyle.OkCancel, "Pozor!") = MsgBoxResult.Ok
        ' A position below Count - 1 means a later run exists after the selected one.
        If zahtevano AndAlso TABELABindingSource.Position < TABELABindingSource.Count - 1 Then
            zahtevano = MsgBox("Res želiš stornirati pretekli obračun?", MsgBoxStyle.YesNo, "Pozor!") = MsgBoxResult.Yes
        End If
        If zahtevano Then
            'izvedba storna
            sqls = "Select * from sifzaposleni where 1=1 "
            If Zap0.Text > " " Then sqls = "Select * from sifzaposleni where oznaka='" & Replace(Zap0.Text, "'", "''") & "'"
            ' When Zap1 is filled, this replaces the Zap0-only query, so Zap0="A10" and Zap1="A20"
            ' select A10 through A20. When both are blank, the 1=1 query selects every employee.
            If Zap1.Text > " " Then sqls = "Select * from sifzaposleni where oznaka>='" & Replace(Zap0.Text, "'", "''") & "' and oznaka<='" & Replace(Zap1.Text, "'", "''") & "'"
            sqls = sqls & " order by oznaka"
            delavstvo = WNDATA.getdt(WNDATA.ocnod, sqls)
            If Not IsNothing(delavstvo) Then
                vbmir.SetHourglass()
                frmstat = New Frmstatus(delavstvo)
                frmstat.Text = "Storno obračuna " & TABELABindingSource.Current("datumo")
                frmstat.Show()
                ' The loop ends at the last employee or when the cancel flag is raised from the
                ' progress form.
                While Not frmstat.EOF And vbmir.STAcancel = False
                    rsdel = frmstat.RSBS.Current
                    ' Only active employees are counted and shown, but stornodelavec still runs
                    ' for every loaded row.
                    If rsdel("aktiven") Then
                        ststornirano = ststornirano + 1
                        frmstat.Label1.Text = "Zaposleni:" & rsdel("oznaka")
                    End If
                    ' DoEvents repaints the progress label and lets a cancel click set STAcancel
                    ' before the next employee.
                    Application.DoEvents()
                    stornodelavec(rsdel)
                    frmstat.movenext()
                End While

                vbmir.Setnormal()
                ' The user may already have closed the progress form, so it is disposed only if it
                ' still exists.
                If Not frmstat.IsDisposed Then
                    frmstat.Dispose()
                End If
            End If
            ' The run is marked reversed only when the employee table was loaded and the loop was
            ' not cancelled.
            If Not IsNothing(delavstvo) AndAlso vbmir.STAcancel = False Then
                TABELABindingSource.Current("Status") = "S"
                TABELABindingSource.Current("uporabnik") = vbmir.m_userlog
                TABELABindingSource.Current("datum_spremembe") = Now
                TABELABindingSource.EndEdit()
            End If
            ' The reported number counts only the active employees processed.
            msg = MsgBox("Število storniranih:" & Str(ststornirano), , "Opravilo je končano")
        End If
    End Sub

    ''' <summary>
    ''' Every statement is limited to this employee's oznaka and the run date from the current row,
    ''' so the caller must keep that row selected for the whole loop.
    ''' </summary>
    Private Sub stornodelavec(ByVal rsdel As DataRowView)
        Dim wtr As DataTable
        Dim rsodtdel As DataRow = Nothing
        Dim sqls As String
        Dim rsprom As DataRow
        'obresetiramo vse zneske, ki se nanašajo na obračunan mesec
        sqls = "update prometvp set STATUS=' ', vrednost=0,neizplacano=0 where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
        WNDATA.CNexecute(WNDATA.ocnod, sqls)

        WNDATA.CNexecute(WNDATA.ocnod, "delete * from odpp where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datum=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")))

        'Izbrišemo vse s 0
        WNDATA.CNexecute(WNDATA.ocnod, "delete * from prometvp where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo")) & " and vp='" & vppok & "'")

        sqls = "delete * from prometp where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
        WNDATA.CNexecute(WNDATA.ocnod, sqls)

        ' dodatek do minimalne plače (DOD) in izračunani dodatki obstajajo le zaradi obračuna
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar("delete from prometvp where delavec=@delavec and datumo=@datumo and vp in (select sifra from vp where aoprek='DOD')", rsdel("oznaka"), TABELABindingSource.Current("datumo")))
        ' IZRACUNANI_DODATKI is bound with the same employee and date parameters as the DOD delete
        ' above.
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar(IZRACUNANI_DODATKI, rsdel("oznaka"), TABELABindingSource.Current("datumo")))

        ' prometd rows only lose their status flag, and their values stay unchanged.
        sqls = "update prometd set STATUS=' ' where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
        WNDATA.CNexecute(WNDATA.ocnod, sqls)

        'preberemo vse udeležbe od tega obračuna, pa jim dodamo neizplačano stanje od odtegljajev iz obdelave ODTEGDEL
        sqls = "Select * from prometo where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
        ' Each prometo row is a deduction payment made in this run and points to its deduction
        ' through kljucodteg.
        wtr = WNDATA.getdt(WNDATA.ocnod, sqls)
        'kljucodteg=kljuc odtegljaja
        'za vsak zapis v prometo
        For Each rsprom In wtr.Rows
            'pogledamo še odtegljaj
            If WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("Select * from odtegdel where kljuc=@kljuc", rsprom("kljucodteg")), rsodtdel) Then
                ' The payment is taken back out of the paid total, for example placano 300 with
                ' vrednost 100 becomes 200. The instalment count drops by one and the deduction
                ' becomes active again.
                rsodtdel("placano") = vbmir.Fn(rsodtdel("placano")) - vbmir.Fn(rsprom("vrednost"))
                rsodtdel("pobrokov") = vbmir.Fn(rsodtdel("pobrokov")) - 1
                rsodtdel("aktiven") = "D"
                WNDATA.updateDR(WNDATA.ocnod, "odtegdel", rsodtdel, "WHERE KLJUC=" & rsodtdel("KLJUC"))
            End If
            ' The payment row is deleted even when no matching odtegdel record was found.
            sqls = "delete * from prometo WHERE KLJUC=" & rsprom("KLJUC")
            WNDATA.CNexecute(WNDATA.ocnod, sqls)
        Next
        ' prometvdc rows for the run date are removed last, after the deduction balances are
        ' restored.
        sqls = "delete * from prometvdc where delavec='" & Replace(rsdel("oznaka").ToString(), "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
        WNDATA.CNexecute(WNDATA.ocnod, sqls)

    End Sub
#End Region


End Class
