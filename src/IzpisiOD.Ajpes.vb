' Builds the AJPES reports from the settings on the Ajpes tab, either as a printed form or as an
' XML export. Each method checks that a computation date is chosen and, when no run is loaded,
' looks up a payout for it. It then fills a ten-slot parameter array whose slot 1 is an SQL filter
' beginning with "& ". That filter, minus its first character, goes into par1 before the
' DataView's table is built. The array and the view are then handed to Frmotisk for printing or to
' frmOXML for XML.
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Izplacilo As CYTELIO.NumericTextbox
    ''' <summary>
    ''' Picks the POD variant of the XML template in Izpis_AJPES.
    ''' </summary>
    Friend WithEvents ChkPod As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' When checked, Izpis_AJPES covers every run of the loaded run's type in the computation month
    ''' instead of the single computation date.
    ''' </summary>
    Friend WithEvents ChkAjpesZbir As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' When checked, the holiday-allowance report takes its period from the payout date instead of
    ''' the computation date.
    ''' </summary>
    Friend WithEvents RegresPoIzplacilu As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' With izpis True the POR_obrazec1 form is printed; with False the XML_obrazec1 export window
    ''' opens.
    ''' </summary>
    Public Sub Izpis_AJPES(ByVal izpis As Boolean)


        Dim rsParam() As Object
        Dim dat As Object
        Dim razmerje As String = ""
        If IsNothing(UCdateAjpesO.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Opozorilo!")
            UCdateAjpesO.Focus()
            Exit Sub
        End If

        ' With no run loaded, najdidatumizplacila must find a payout for the chosen date; it is
        ' given UCdateAjpesI, whose value later fills slot 3. If none is found the report stops.
        If IsNothing(rsobracun) Then
            If Not najdidatumizplacila(UCdateAjpesO.Value, UCdateAjpesI, Nothing) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Opozorilo!")
                UCdateAjpesO.Focus()
                Exit Sub
            End If
        End If

        dat = UCdateAjpesO.Value
        ' Slot 0 is blank, 1 the filter, 2 stays Nothing, 3 the payout date, 4 an always-true
        ' condition, 5 a bare "& ", 6 the month name, 7 and 9 the year and 8 the month number.
        ReDim rsParam(9)
        rsParam(0) = " "
        rsParam(1) = "& status='O' "
        rsParam(3) = UCdateAjpesI.Value
        rsParam(4) = "& 1=1 "
        rsParam(5) = "& "
        rsParam(7) = Year(dat)
        rsParam(8) = Month(dat)
        rsParam(9) = Year(dat)
        rsParam(6) = " "
        ' Turns the month number into its name in capitals, so month 3 puts "MAREC" in slot 6.
        Select Case Month(dat)
            Case 1
                rsParam(6) = "JANUAR"
            Case 2
                rsParam(6) = "FEBRUAR"
            Case 3
                rsParam(6) = "MAREC"
            Case 4
                rsParam(6) = "APRIL"
            Case 5
                rsParam(6) = "MAJ"
            Case 6
                rsParam(6) = "JUNIJ"
            Case 7
                rsParam(6) = "JULIJ"
            Case 8
                rsParam(6) = "AVGUST"
            Case 9
                rsParam(6) = "SEPTEMBER"
            Case 10
                rsParam(6) = "OKTOBER"
            Case 11
                rsParam(6) = "NOVEMBER"
            Case 12
                rsParam(6) = "DECEMBER"
        End Select
        If Not IsNothing(dat) Then
            ' The grouped case matches on month and year of datumo plus the loaded run's tip;
            ' otherwise only rows whose datumo equals the chosen date pass.
            If ChkAjpesZbir.Checked Then
                rsParam(1) = rsParam(1) & " and  month(datumo)=" & Month(dat) & " and year(datumo)=" & Year(dat) & " and tipobracuna='" & vbmir.Fnc(rsobracun.Item("tip")) & "'"
            Else
                rsParam(1) = rsParam(1) & " and  datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dat)
            End If
        End If

        ' Text > " " is a string comparison that an empty box fails, so a bound is added only when
        ' something was typed.
        If Zap0Ajpes.Text > " " Then
            If Zap1Ajpes.Text > " " Then
                ' Both bounds are inclusive, and apostrophes are doubled so typed text stays
                ' inside the SQL literal.
                rsParam(1) = rsParam(1) & " and  delavec>='" & Replace(Zap0Ajpes.Text, "'", "''") & "' and  delavec<='" & Replace(Zap1Ajpes.Text, "'", "''") & "' "
            Else
                rsParam(1) = rsParam(1) & " and  delavec='" & Replace(Zap0Ajpes.Text, "'", "''") & "' "
            End If
        End If


        ' When Najdiv returns a worker code whose razmerje is 'Z', that code is left out of the
        ' report.
        If WNDATA.Najdiv(WNDATA.ocnod, "select oznaka from sifZaposleni where razmerje='Z'", razmerje) Then
            rsParam(1) = rsParam(1) & " and  delavec<>'" & razmerje & "' "
        End If
        If StrmOdAjpes.Text > " " Then
            If StrmDoAjpes.Text > " " Then
                rsParam(1) = rsParam(1) & " and nalog>='" & Replace(StrmOdAjpes.Text, "'", "''") & "' and nalog<='" & Replace(StrmDoAjpes.Text, "'", "''") & "' "
            Else
                ' With only a start given it becomes a prefix match, so "12" matches every nalog
                ' that begins with 12.
                rsParam(1) = rsParam(1) & " and nalog like '" & Replace(StrmOdAjpes.Text, "'", "''") & "%' "
            End If
        End If

        ' Drops the leading "&": "& status='O' and ..." becomes " status='O' and ...".
        par1 = Microsoft.VisualBasic.Right(rsParam(1), Len(rsParam(1)) - 1)
        vbmir.SetHourglass()
        Dim RSM As New DataView
        RSM.Table = sestaviRSAJPES()
        vbmir.Setnormal()

        If izpis Then
            Dim Frmotisk1 As New Frmotisk()
            Frmotisk1.Par = rsParam
            Frmotisk1.Imeizpisa = "POR_obrazec1"
            Frmotisk1.Rs0 = RSM
            Frmotisk1.Vsaknasvojostran = True
            ' sqlpar is cleared first so NapolniParametre starts from an empty collection.
            Frmotisk1.sqlpar.Clear()
            Frmotisk1.NapolniParametre(Frmotisk1.sqlpar, TabPageAjpes, True)
            vbmir.ShowForm(Frmotisk1, True, FormWindowState.Normal)
        Else
            Dim FrmOXML1 As New frmOXML
            FrmOXML1.Par = rsParam
            FrmOXML1.Rs0 = RSM
            If ChkPod.Checked Then
                FrmOXML1.Imeizpisa = "XML_obrazec1POD"
            Else
                FrmOXML1.Imeizpisa = "XML_obrazec1"
            End If
            FrmOXML1.Show()
        End If


    End Sub

    ''' <summary>
    ''' Yearly holiday-allowance report. It is limited to runs of type 'R' in the computation year,
    ''' and the REGRES group's own sequence number (zapizplacila) is passed in slot 4.
    ''' </summary>
    Public Sub Izpis_AJPES_REGRES(ByVal izpis As Boolean)

        Dim FM As New Frmotisk
        Dim dat As Object
        Dim razmerje As String = ""
        If IsNothing(UCdateAjpesO.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Opozorilo!")
            UCdateAjpesO.Focus()
            Exit Sub
        End If

        If IsNothing(rsobracun) Then
            If Not najdidatumizplacila(UCdateAjpesO.Value, UCdateAjpesI, Nothing) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Opozorilo!")
                UCdateAjpesO.Focus()
                Exit Sub
            End If
        End If


        dat = UCdateAjpesO.Value
        FM.Imeizpisa = "POR_obrazec3"
        ' Same slot layout as Izpis_AJPES, except slot 4 holds the sequence number and slot 6
        ' stays blank until printing.
        FM.Par = New Object(9) {}
        FM.Par(0) = " "
        FM.Par(1) = "& status='O' and tipobracuna='R' "
        FM.Par(3) = UCdateAjpesI.Value
        FM.Par(4) = CInt(zapizplacila.Value)
        FM.Par(5) = "& "
        ' Slots 7 to 9 follow the payout date or the computation date; the filter below always
        ' uses the computation year.
        If RegresPoIzplacilu.Checked Then
            ' Str puts a leading space before a positive number, so Right(..., 4) keeps just the
            ' four year digits.
            FM.Par(7) = Microsoft.VisualBasic.Right(Str(Year(UCdateAjpesI.Value)), 4)
            FM.Par(8) = Month(UCdateAjpesI.Value)
            FM.Par(9) = Year(UCdateAjpesI.Value)
        Else
            FM.Par(7) = Microsoft.VisualBasic.Right(Str(Year(dat)), 4)
            FM.Par(8) = Month(dat)
            FM.Par(9) = Year(dat)
        End If
        FM.Par(6) = " "
        ' Limits the runs to the year of the computation date, whichever source the period slots
        ' use.
        If Not IsNothing(dat) Then
            FM.Par(1) = FM.Par(1) & " and year(datumo)=" & Year(dat)
        End If

        If Zap0Ajpes.Text > " " Then
            If Zap1Ajpes.Text > " " Then
                FM.Par(1) = FM.Par(1) & " and  delavec>='" & Replace(Zap0Ajpes.Text, "'", "''") & "' and  delavec<='" & Replace(Zap1Ajpes.Text, "'", "''") & "' "
            Else
                FM.Par(1) = FM.Par(1) & " and  delavec='" & Replace(Zap0Ajpes.Text, "'", "''") & "' "
            End If
        End If


        If WNDATA.Najdiv(WNDATA.ocnod, "select oznaka from sifZaposleni where razmerje='Z'", razmerje) Then
            FM.Par(1) = FM.Par(1) & " and  delavec<>'" & razmerje & "' "
        End If
        If StrmOdAjpes.Text > " " Then
            If StrmDoAjpes.Text > " " Then
                FM.Par(1) = FM.Par(1) & " and nalog>='" & Replace(StrmOdAjpes.Text, "'", "''") & "' and nalog<='" & Replace(StrmDoAjpes.Text, "'", "''") & "' "
            Else
                FM.Par(1) = FM.Par(1) & " and nalog like '" & Replace(StrmOdAjpes.Text, "'", "''") & "%' "
            End If
        End If

        par1 = Microsoft.VisualBasic.Right(FM.Par(1), Len(FM.Par(1)) - 1)
        vbmir.SetHourglass()
        Dim RSM As New DataView
        RSM.Table = sestaviRSAJPES_REGRES()
        vbmir.Setnormal()

        If izpis Then
            If RegresPoIzplacilu.Checked Then
                ' Only the printed form gets the year in slot 6, taken from the same date as slots
                ' 7 to 9.
                FM.Par(6) = Microsoft.VisualBasic.Right(Str(Year(UCdateAjpesI.Value)), 4)
            Else
                FM.Par(6) = Microsoft.VisualBasic.Right(Str(Year(dat)), 4)
            End If

            FM.Rs0 = RSM
            FM.Vsaknasvojostran = True
            FM.sqlpar.Clear()
            FM.NapolniParametre(FM.sqlpar, TabPageAjpes, True)
            vbmir.ShowForm(FM, True, FormWindowState.Normal)
        Else
            Dim FrmOXML1 As New frmOXML
            FrmOXML1.Rs0 = RSM
            ' The XML path gets a fresh array: only slots 4, 8 and 9 are set, and the filter and
            ' the other slots stay Nothing.
            FrmOXML1.Par = New Object(9) {}
            FrmOXML1.Par(4) = CInt(zapizplacila.Value) ' the payout's sequence number, a whole number (the box gives a Decimal)
            If RegresPoIzplacilu.Checked Then
                FrmOXML1.Par(8) = Month(UCdateAjpesI.Value)
                FrmOXML1.Par(9) = Year(UCdateAjpesI.Value)
            Else
                FrmOXML1.Par(8) = Month(dat)
                FrmOXML1.Par(9) = Year(dat)
            End If
            FrmOXML1.Rs0 = RSM
            FrmOXML1.Imeizpisa = "XML_obrazec3"
            FrmOXML1.Show()
        End If


    End Sub


End Class
