' Posts a private person's or owner's contribution calculation to a general ledger and builds a
' payment order row from the same data. Knjizi_Click checks the selected row in
' TABELABindingSource and loads the matching zasprometsp row for Datum. It then picks a ledger
' connection and makes sure the temelj header exists. Next it posts the z01–z06 total through up
' to two account pairs and stamps temeljnica back on both rows. shrani_virman fills one virmani
' row from the selected row and a calculation row. The fields ocngkprenos, sdebet, skredit and
' stevec hold state between these steps.
Imports CYTELIO.WNDATA
Imports System.Data.SqlClient
Imports CYTELIO

Partial Public Class sifzapSP
    Inherits System.Windows.Forms.Form

    Friend WithEvents TABELABindingSource As System.Windows.Forms.BindingSource
    Public WithEvents priimek As System.Windows.Forms.TextBox
    Public WithEvents osebnoime As System.Windows.Forms.TextBox
    Public WithEvents davcnazavezanec As System.Windows.Forms.TextBox
    Friend WithEvents razmerje As System.Windows.Forms.ComboBox
    Friend WithEvents tek_racun As System.Windows.Forms.TextBox
    Public WithEvents Ulica As System.Windows.Forms.TextBox
    Friend WithEvents ime As System.Windows.Forms.TextBox
    Friend WithEvents davcna As System.Windows.Forms.TextBox
    Friend WithEvents bivalisce_kraj As System.Windows.Forms.TextBox
    Public WithEvents bivalisce_ulica As System.Windows.Forms.TextBox
    Friend WithEvents oznaka As System.Windows.Forms.TextBox
    Friend WithEvents Datumizpl As CYTELIO.UCdate
    Friend WithEvents Datum As CYTELIO.UCdate
    Friend WithEvents Kodanamena As System.Windows.Forms.TextBox
    Friend WithEvents Temelj As System.Windows.Forms.TextBox
    Friend WithEvents placnikjefirma As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' ocngkprenos is either the shared ocngk or a connection this form opened itself, and only the
    ''' latter is ever closed here.
    ''' </summary>
    Dim ocnvir, ocngkprenos As Object
    ''' <summary>
    ''' Filled from the existing temelj header, if there is one, and reset to zero on every posting
    ''' click.
    ''' </summary>
    Dim sdebet, skredit As Decimal
    Dim stevec As Integer

    Private Sub shrani_virman(ByVal psaldo As Decimal, ByVal rs As DataRowView, ByVal rsprisp As DataRow)
        Dim tbvirman As DataTable = getdt(ocnvir, "select * from virmani", True)
        Dim md As DataRow = tbvirman.NewRow

        Dim dob2, dod1, dod2, so, s1, s2 As String
        dob2 = "" : dod1 = "" : dod2 = "" : so = "" : s1 = "" : s2 = ""
        Dim prvi As String
        prvi = Format(Datum.Value, "yyyyMM")

        ' The payment date is Datumizpl when it holds a valid date, otherwise the calculation date
        ' Datum.
        If IsDate(Datumizpl.Value) Then
            md("datum") = Datumizpl.Value
        Else
            md("datum") = Datum.Value
        End If
        md("datumobracuna") = Datum.Value
        md("zasebnik") = Fnc(rs("oznaka"))
        ' The davcna column is written only when the virmani table actually has it.
        If Jefield(tbvirman, "DAVCNA") Then md("davcna") = davcna.Text
        ' For razmerje "L", the reference is davcnazavezanec plus "-" plus sklic. The payer is the
        ' person's own name and address unless placnikjefirma is set. Each line is cut to 30
        ' characters.
        If Fnc(rs("razmerje")) = "L" Then
            md("modcifra2") = Fnc(rs("davcnazavezanec")) & "-" & Fnc(rsprisp("sklic"))
            If rs("placnikjefirma") = False Then
                md("Ime1") = Strings.Left(Fnc(rs("osebnoime")) & " " & Fnc(rs("priimek")), 30)
                md("Ime2") = Strings.Left(Fnc(rs("bivalisce_ulica")), 30)
                md("Ime3") = Strings.Left(Fnc(rs("bivalisce_kraj")), 30)
            Else 'vpisi firmo
                md("Ime1") = Strings.Left(Fnc(rs("ime")), 30)
                md("Ime2") = Strings.Left(Fnc(rs("Ulica")), 30)
                md("Ime3") = Strings.Left(Fnc(rs("Kraj")), 30)
            End If
        Else
            md("modcifra2") = Fnc(rs("davcna")) & "-" & Fnc(rsprisp("sklic"))
            md("Ime1") = Strings.Left(Fnc(rs("ime")), 30)
            md("Ime2") = Strings.Left(Fnc(rs("Ulica")), 30)
            md("Ime3") = Strings.Left(Fnc(rs("Kraj")), 30)
        End If

        md("ZR") = Fnc(rs("tek_racun"))
        ' An account number starting with five zeros is replaced by a single space.
        If Strings.Left(md("ZR"), 5) = "00000" Then md("ZR") = " "
        md("namen1") = Strings.Left(Fnc(rsprisp("besedilo1")), 30)
        ' The month is padded to two digits, so month 3 becomes "03". Str adds a leading space
        ' before the year.
        md("namen2") = " za " + Strings.Right("00" & Trim(Str(Month(CDate(Datum.Value)))), 2) &
            "." & Str(Year(Datum.Value))
        If Jefield(md.Table, "KODANAMENA") Then
            md("kodanamena") = Kodanamena.Text
            ' An empty purpose code falls back to TAXS.
            If Fnc(md("kodanamena")) < " " Then md("kodanamena") = "TAXS"
        End If
        ' Najdiv fills so, s1 and s2 from the defvir maximums. These are then cut to 25, 30 and 30
        ' characters.
        Najdiv(ocnod, "select max(dob1durs) as dummy, max(dob1durs) as dob1durs,max(dob2durs) as dob2durs,max(dob3durs) as dob3durs from defvir", so, s1, s2)
        md("dob1") = Strings.Left(so, 25)
        md("dob2") = Strings.Left(s1, 30)
        md("dob3") = Strings.Left(s2, 30)
        If so <= " " Then md("dob1") = Strings.Left(Fnc(rsprisp("besedilo1")), 25)
        If s1 <= " " Or s2 <= " " Then
            dob2 = Trim(Fnc(rsprisp("besedilo2")))
            Dim ipom As Integer
            ipom = InStr(1, dob2, "-")
            If ipom > 1 Then
                dod1 = Strings.Left(dob2, ipom - 1)
                dod2 = Strings.Right(dob2, Len(dob2) - ipom)
            Else
                dod1 = "prehodni davčni"
                dod2 = "podračun"
            End If
            md("dob2") = dod1
            md("dob3") = dod2
        End If
        md("zrdob") = Fnc(rsprisp("ziro"))
        md("modcifra1") = "99-90"
        md("model1") = "00"
        md("model2") = Fnc(rsprisp("model"))
        md("sif1") = Fnc(rsprisp("sif1"))
        md("sif2") = Fnc(rsprisp("sif2"))
        md("sif3") = Fnc(rsprisp("sif3"))
        md("saldo") = psaldo
        INSERTDR(ocnvir, "virmani", md)
    End Sub

    Private Sub Knjizi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Knjizi.Click
        Dim sdob1, sql, swhere As String
        Dim rrs As DataRowView
        Dim rsprisp As DataRow = Nothing
        Dim sznamka As Decimal = 0

        ' Posting needs a selected row with a non-blank oznaka.
        If IsNothing(TABELABindingSource.Current) Then
            MsgBox("Izberi zasebnika/lastnika!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Exit Sub
        End If

        If Fnc(TABELABindingSource.Current("oznaka")) <= " " Then
            MsgBox("Izberi zasebnika/lastnika!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Exit Sub
        End If

        ' Single quotes in oznaka are doubled so the value stays inside the SQL literal. swhere is
        ' reused later to write the row back.
        swhere = " where zasebnik='" & Replace(CStr(TABELABindingSource.Current("oznaka")), "'", "''") & "' and datumo=" & sqlDatevalue(ocnod, Datum.Value)
        sql = "select * from zasprometsp " & swhere

        If Not NajdivDR(ocnod, sql, rsprisp) Then
            MsgBox("Obračun še ni narejen!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Exit Sub
        End If

        ' A non-blank temeljnica marks the calculation as already posted. The question defaults to
        ' No, so pressing Enter aborts.
        If Fnc(rsprisp("temeljnica")) > " " Then
            If MessageBox.Show("Ta obračun je že bil prenešen v Glavno knjigo!" & vbCrLf &
                    "Ste prepričani, da želite nadaljevati?", "Prenos v glavno knjigo",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                          MessageBoxDefaultButton.Button2) = DialogResult.No Then
                MsgBox("Prenos v glavno knjigo je prekinjen!", MsgBoxStyle.OkOnly, "Prekinitev")
                Exit Sub
            End If
        End If

        If Temelj.Text <= " " Then
            MsgBox("Vnesi temeljnico!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Exit Sub
        End If

        ' When potzagk contains "Initial catalog" (any case), the catalog part of cngk is replaced
        ' by potzagk and opened as a SQL connection. Otherwise potzagk is taken as a folder
        ' holding GK.MDB and opened through Jet. A previously opened separate connection is closed
        ' first.
        If Fnc(TABELABindingSource.Current("potzagk")) > " " Then
            If ocngkprenos IsNot Nothing AndAlso ocngkprenos IsNot ocngk Then ocngkprenos.Close()
            Try
                If InStr(TABELABindingSource.Current("potzagk"), "Initial catalog", CompareMethod.Text) > 0 Then
                    sdob1 = "Initial Catalog=" & izloci_sqlime(ocngk.ConnectionString)
                    ocngkprenos = New SqlConnection(cngk.Replace(sdob1, TABELABindingSource.Current("potzagk")))
                    ocngkprenos.open()
                Else
                    ocngkprenos = New OleDb.OleDbConnection("Provider=Microsoft.jet.OLEDB.4.0; Data source=" & TABELABindingSource.Current("potzagk") & "GK.MDB" & "; User id=admin; Password=;")
                    ocngkprenos.open()
                End If

            Catch ex As Exception
                MsgBox("Napaka pri odpiranju povezane baze za GK! " + ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
        Else
            ' A blank potzagk shares ocngk, which is then left open at the end.
            ocngkprenos = ocngk
        End If

        ' stevec is reported in the closing message as the number of postings written.
        sdebet = 0 : skredit = 0 : stevec = 0

        ' If no temelj header exists for this temeljnica, one is inserted with zero debit and
        ' credit.
        If Not Najdiv(ocngkprenos, Sqlpar("select temeljnica,debet,kredit from temelj where temeljnica=@temeljnica", Temelj.Text), sdebet, skredit) Then
            INSERTDR(ocngkprenos, "temelj",
                  {"temeljnica", "datum", "Opis", "status", "debet", "kredit"},
                         {Trim(Temelj.Text), Datum.Value, "Prispevki", " ", 0, 0})
        End If

        rrs = TABELABindingSource.Current
        ' The amount posted is the sum of the six z fields, for example 10+20+0+0+0+5 = 35.
        sznamka = vbmir.Fn(rsprisp("z01")) + vbmir.Fn(rsprisp("z02")) + vbmir.Fn(rsprisp("z03")) + vbmir.Fn(rsprisp("z04")) + vbmir.Fn(rsprisp("z05")) + vbmir.Fn(rsprisp("z06"))

        ' Each pair posts the amount as a debit on the B account against D and as a credit on D
        ' against B, so the two entries balance. A pair is skipped when the sum is zero or either
        ' account is blank.
        If sznamka <> 0 And Fnc(rrs("kontoB1")) > " " And Fnc(rrs("kontoD1")) > " " Then
            KNJIZI_KONTO(rrs("kontoB1"), rrs("kontoD1"), sznamka, 0)
            KNJIZI_KONTO(rrs("kontoD1"), rrs("kontoB1"), 0, sznamka)

        End If

        If sznamka <> 0 And Fnc(rrs("kontoB2")) > " " And Fnc(rrs("kontoD2")) > " " Then
            KNJIZI_KONTO(rrs("kontoB2"), rrs("kontoD2"), sznamka, 0)
            KNJIZI_KONTO(rrs("kontoD2"), rrs("kontoB2"), 0, sznamka)

        End If


        ' Stamping temeljnica on the calculation row makes a later click on the same row show the
        ' already-posted warning.
        rsprisp("temeljnica") = Trim(Temelj.Text)
        updateDR(ocnod, "ZASprometsp", rsprisp, swhere)
        ' The grid row gets the same value and is saved through sqlupdate.
        TABELABindingSource.Current("temeljnica") = Trim(Temelj.Text)
        TABELABindingSource.EndEdit()
        sqlupdate()
        ' Only a connection opened by this click is closed; the shared ocngk stays open.
        If ocngkprenos IsNot ocngk Then ocngkprenos.Close()
        MsgBox("PRENOS JE KONČAN, ZAPISANIH JE " & stevec & " KNJIŽB", MsgBoxStyle.Information, "PRENOS V GLAVNO KNJIGO")
    End Sub
End Class
