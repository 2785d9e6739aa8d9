' Builds the table for an annual holiday-allowance (regres) report. Payments from prometvp are
' summed per employee into four totals, split by whether the employee's pog code is "K" and by
' whether the payment date falls before a cutoff taken from the form. These totals, the two
' employee counts and the amount typed into the numeric boxes become nine rows with AOP codes 001
' to 009. The first row also carries all nine figures side by side in A001 to A009, and rows 5 and
' 9 derive per-employee averages from the other rows.
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilt on every call to sestaviRSAJPES_REGRES, and the returned table is this same object,
    ''' so a later call replaces what the field holds.
    ''' </summary>
    Dim dt As DataTable

    Public Function sestaviRSAJPES_REGRES() As DataTable
        Dim casD As Date
        ' Pterenja and Pterenjapovp collect payments of employees whose pog is "K" (labelled KP in
        ' the rows); Pdejanja and Pdejanjapovp collect all others. The povp pair holds payments
        ' dated before casD. All start at zero, so with no matching payments every figure is 0.
        Dim Pterenja As Decimal
        Dim Pterenjapovp As Decimal
        Dim Pdejanja As Decimal
        Dim Pdejanjapovp As Decimal
        ' Index of the current row in TrT; Imavnosti turns True once it passes the last row.
        Dim DelaviOsnov As Integer
        Dim Imavnosti As Boolean
        Dim TrR As DataRow
        Dim DR As DataRow
        Dim TrT As DataTable
        Dim tmpdt As DataTable = Nothing
        Dim SifSod As String
        vbmir.SetHourglass()
        ' Tip orders the rows, besedilo is the printed label, AOP the item code and znesek its
        ' value.
        dt = New DataTable("TABELA0")
        dt.Columns.Add("Tip", Type.GetType("System.Int32"))
        dt.Columns.Add("besedilo", Type.GetType("System.String"))
        dt.Columns.Add("AOP", Type.GetType("System.String"))
        dt.Columns.Add("znesek", Type.GetType("System.Decimal"))
        dt.Columns.Add("A001", Type.GetType("System.Decimal"))
        dt.Columns.Add("A002", Type.GetType("System.Decimal"))
        dt.Columns.Add("A003", Type.GetType("System.Decimal"))
        dt.Columns.Add("A004", Type.GetType("System.Decimal"))
        dt.Columns.Add("A005", Type.GetType("System.Decimal"))
        dt.Columns.Add("A006", Type.GetType("System.Decimal"))
        dt.Columns.Add("A007", Type.GetType("System.Decimal"))
        dt.Columns.Add("A008", Type.GetType("System.Decimal"))
        dt.Columns.Add("A009", Type.GetType("System.Decimal"))
        dt.Columns.Add("A010", Type.GetType("System.Decimal"))
        dt.Columns.Add("A011", Type.GetType("System.Decimal"))
        dt.Columns.Add("A012", Type.GetType("System.Decimal"))
        dt.Columns.Add("A013", Type.GetType("System.Decimal"))
        dt.Columns.Add("A014", Type.GetType("System.Decimal"))
        dt.Columns.Add("A015", Type.GetType("System.Decimal"))
        dt.Columns.Add("A016", Type.GetType("System.Decimal"))
        dt.Columns.Add("A017", Type.GetType("System.Decimal"))
        dt.Columns.Add("A018", Type.GetType("System.Decimal"))
        dt.Columns.Add("A019", Type.GetType("System.Decimal"))
        dt.Columns.Add("A020", Type.GetType("System.Decimal"))
        dt.Columns.Add("A021", Type.GetType("System.Decimal"))
        dt.Columns.Add("A022", Type.GetType("System.Decimal"))
        dt.Columns.Add("A023", Type.GetType("System.Decimal"))
        dt.Columns.Add("A024", Type.GetType("System.Decimal"))
        dt.Columns.Add("A025", Type.GetType("System.Decimal"))
        dt.Columns.Add("A026", Type.GetType("System.Decimal"))
        dt.Columns.Add("A027", Type.GetType("System.Decimal"))
        dt.Columns.Add("A028", Type.GetType("System.Decimal"))
        dt.Columns.Add("maticna", Type.GetType("System.String"))
        ' With ChkAjpesZbir checked, the cutoff moves to day 1 of the chosen month, so the whole
        ' month counts as current; otherwise only payments on or after the chosen day do.
        If ChkAjpesZbir.Checked Then
            casD = DateSerial(Year(Me.UCdateAjpesO.Value), Month(Me.UCdateAjpesO.Value), 1)
        Else
            casD = CType(UCdateAjpesO.Value, Date)
        End If
        Dim stsql As String =
    "Select vrednost,vp,delavec,datumo from prometvp where " & Me.par1 & " order by delavec "
        ' Ordering by delavec keeps each employee's payments contiguous, which the grouping loop
        ' below relies on.
        TrT = WNDATA.getdt(WNDATA.ocnod, stsql)
        DR = Nothing
        TrR = Nothing
        If TrT.Rows.Count > 0 Then
            DelaviOsnov = 0
            Imavnosti = False
            While Imavnosti = False
                TrR = TrT.Rows(DelaviOsnov)
                ' Only employees with detasiran=0 and drugidelodajalec=0 are accepted, and
                ' apostrophes in the code are doubled to keep the SQL literal intact. Payments of
                ' employees not found are skipped one row at a time, so the lookup repeats for
                ' each of their rows.
                If WNDATA.NajdivDR(WNDATA.ocnod, "select oznaka,pog from sifzaposleni where oznaka='" &
                    Replace(TrR("DELAVEC").ToString(), "'", "''") & "' And  detasiran=0 And  drugidelodajalec=0", DR) Then
                    SifSod = CStr(TrR("DELAVEC"))
                    ' Consumes consecutive rows of the same employee. When the code changes, it
                    ' stops with TrR already on the next employee's first row, which the outer
                    ' loop then looks up without advancing.
                    While TrR("DELAVEC") = SifSod
                        If vbmir.Fnc(DR!Pog) = "K" Then
                            If TrR("datumo") < casD Then
                                Pterenjapovp = Pterenjapovp + vbmir.Fn(TrR("vrednost"))
                            Else
                                Pterenja = Pterenja + vbmir.Fn(TrR("vrednost"))
                            End If
                        Else
                            If TrR("datumo") < casD Then
                                Pdejanjapovp = Pdejanjapovp + vbmir.Fn(TrR("vrednost"))
                            Else
                                Pdejanja = Pdejanja + vbmir.Fn(TrR("vrednost"))
                            End If
                        End If
                        DelaviOsnov = DelaviOsnov + 1
                        ' Reaching the end sets Imavnosti, which ends the outer loop as well.
                        If DelaviOsnov >= TrT.Rows.Count Then
                            Imavnosti = True
                            Exit While
                        End If
                        TrR = TrT.Rows(DelaviOsnov)
                    End While
                Else
                    DelaviOsnov = DelaviOsnov + 1
                    If DelaviOsnov >= TrT.Rows.Count Then
                        Imavnosti = True
                        Exit While
                    End If
                    TrR = TrT.Rows(DelaviOsnov)
                End If
            End While
        End If
        '**********zapisi vse delavce
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 1
        RS("besedilo") = "Regres na zaposlenega določen za tekoče leto"
        RS("znesek") = vbmir.Round(Me.znesekreg.Value, 0)
        RS("aoP") = "001"

        RS("A001") = vbmir.Round(Me.znesekreg.Value, 0)
        RS("A002") = vbmir.Round(Me.Skupstdelk.Value, 0)
        RS("A003") = vbmir.Round(Pterenja, 0)
        RS("A004") = vbmir.Round(Pterenjapovp, 0)
        ' The rounded count acts as a Boolean: zero gives False, so A005 is set to 0 instead of
        ' dividing by zero. Parts are rounded before summing so the result matches rows 3 and 4.
        ' For example, 1500 and 2500 across 3 employees give 4000/3 = 1333.33, stored as 1333.
        If vbmir.Round(Me.Skupstdelk.Value, 0) Then
            RS("A005") = vbmir.Round((vbmir.Round(Pterenja, 0) + vbmir.Round(Pterenjapovp, 0)) /
                    vbmir.Round(Me.Skupstdelk.Value, 0), 0)
        Else
            RS("A005") = 0
        End If

        RS("A006") = vbmir.Round(Me.skupstdeli.Value, 0)
        RS("A007") = vbmir.Round(Pdejanja, 0)
        RS("A008") = vbmir.Round(Pdejanjapovp, 0)
        ' Same guard and rounding as A005, for employees without "K" and the skupstdeli count.
        If vbmir.Round(Me.skupstdeli.Value, 0) Then
            RS("A009") = vbmir.Round((vbmir.Round(Pdejanja, 0) + vbmir.Round(Pdejanjapovp, 0)) /
                    vbmir.Round(Me.skupstdeli.Value, 0), 0)
        Else
            RS("A009") = 0
        End If

        RS.EndEdit()
        '******* st.zaposlenih
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 2
        RS("besedilo") = "Število zaposlenih za katere velja KP in so v tekočem letu upravičeni do regresa"
        RS("znesek") = vbmir.Round(Me.Skupstdelk.Value, 0)
        RS("aoP") = "002"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 3
        RS("besedilo") = "Regres, ki se v tekočem mesecu izplačuje zaposlenim, za katere velja KP"
        RS("znesek") = vbmir.Round(Pterenja, 0)
        RS("aoP") = "003"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 4
        RS("besedilo") = "Regres, že izplačan v tekočem letu zaposlenim, za katere velja KP"
        RS("znesek") = vbmir.Round(Pterenjapovp, 0)
        RS("aoP") = "004"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 5
        RS("besedilo") =
            "Regres,izplačan v tekočem letu na zaposlenega, za katerega velja KP" & vbCrLf &
            "(Zap.št. 3 + Zap.št. 4) / Zap.št. 2"
        ' Repeats the A005 formula, so row 5 always equals A005 of the first row.
        If vbmir.Round(Me.Skupstdelk.Value, 0) Then
            RS("znesek") = vbmir.Round((vbmir.Round(Pterenja, 0) + vbmir.Round(Pterenjapovp, 0)) /
                vbmir.Round(Me.Skupstdelk.Value, 0), 0)
        Else
            RS("znesek") = 0
        End If
        RS("aoP") = "005"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 6
        RS("besedilo") = "Štev.zaposlenih za katere ne velja KP in so v tekočem letu upravičeni do regresa"

        RS("znesek") = vbmir.Round(Me.skupstdeli.Value, 0)
        RS("aoP") = "006"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 7
        RS("besedilo") = "Regres, ki se v tekočem mesecu izplačuje zaposlenim, za katere ne velja KP"
        RS("znesek") = vbmir.Round(Pdejanja, 0)
        RS("aoP") = "007"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 8
        RS("besedilo") = "Regres, že izplačan v tekočem letu zaposlenim, za katere ne velja KP"
        RS("znesek") = vbmir.Round(Pdejanjapovp, 0)
        RS("aoP") = "008"
        RS.EndEdit()
        RS = dt.NewRow
        dt.Rows.Add(RS)
        RS("TIP") = 9
        RS("besedilo") =
            "Regres,izplačan v tekočem letu na zaposlenega, za katerega ne velja KP" & vbCrLf &
            "(Zap.št. 7 + Zap.št. 8) / Zap.št. 6"

        ' Repeats the A009 formula, so row 9 always equals A009 of the first row.
        If vbmir.Round(Me.skupstdeli.Value, 0) Then
            RS("znesek") = vbmir.Round((vbmir.Round(Pdejanja, 0) + vbmir.Round(Pdejanjapovp, 0)) /
                vbmir.Round(Me.skupstdeli.Value, 0), 0)
        Else
            RS("znesek") = 0
        End If
        RS("aoP") = "009"
        RS.EndEdit()
        ' The result is dt itself, so the field and the returned table refer to the same object.
        tmpdt = dt
        sestaviRSAJPES_REGRES = tmpdt
    End Function

    ''' <summary>
    ''' Count of employees without "K" (row 6, divisor for row 9), rounded to a whole number before
    ''' use.
    ''' </summary>
    Friend WithEvents skupstdeli As NumericTextbox
    ''' <summary>
    ''' Count of "K" employees (row 2, divisor for row 5), rounded to a whole number before use.
    ''' </summary>
    Friend WithEvents Skupstdelk As NumericTextbox
    ''' <summary>
    ''' Per-employee annual amount shown in row 1 and in A001, rounded to a whole number.
    ''' </summary>
    Friend WithEvents znesekreg As NumericTextbox

End Class
