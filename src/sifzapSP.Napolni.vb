' Posts contribution entries to the ledger, keeps the batch header totals in step with them, opens
' a print form for the selected record, and after confirmation resets the contribution, tax office
' and constant code tables to fixed values. The counters stevec, sdebet and skredit live on the
' form, so every call to KNJIZI_KONTO adds to totals left by earlier calls. The ini file path can
' be picked in a dialog or typed, and both routes end in the same validation routine.
Partial Public Class sifzapSP
    Inherits System.Windows.Forms.Form
    Friend WithEvents opis As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the path of the chosen gk*.ini file; it is filled by the file dialog or typed by the
    ''' user.
    ''' </summary>
    Friend WithEvents iz_ini As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Writes one line of the batch named in Temelj into promet, using Datum for both date columns
    ''' and EUR at rate 1, so the local amount columns repeat the same debit and credit.
    ''' </summary>
    Sub KNJIZI_KONTO(ByVal mkonto As String, ByVal pkonto As String, ByVal mbreme As Decimal, ByVal mdobro As Decimal)
        ' Counts the lines posted through this form.
        stevec += 1
        WNDATA.INSERTDR(ocngkprenos, "promet", {"konto", "dur", "datumknj", "opis", "status", "temeljnica", "debet", "sitdebet", "kredit", "sitkredit", "pdk", "pkonto", "tujavaluta", "tecaj", "izvor"}, {Trim(mkonto), Datum.Value, Datum.Value, "Prispevki", "P", Trim(Temelj.Text), mbreme, mbreme, mdobro, mdobro, "N", pkonto, "EUR", 1, "O"})
        ' The header is overwritten with the running sums rather than added to. For example, a
        ' call with 100 debit followed by a call with 100 credit leaves the header at 100 and 100.
        ' The batch number has its quotes doubled before it goes into the where clause.
        sdebet = sdebet + mbreme
        skredit = skredit + mdobro
        'POPRAVI SESTEVEK V GLAVI
        WNDATA.updateDR(ocngkprenos, "temelj", {"debet", "kredit"}, {sdebet, skredit}, " where temeljnica='" & Replace(Trim(Temelj.Text), "'", "''") & "'")
    End Sub 'KNJIZI_KONTO
    Private Sub PripraviXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PripraviXML.Click
        ' Only runs when a record is selected; otherwise the user is asked to choose one.
        If Not IsNothing(TABELABindingSource.Current) Then
            SetHourglass()
            ' Commits pending edits and saves them before the print form is built, so the form is
            ' given the current values.
            TABELABindingSource.EndEdit()
            sqlupdate()
            Dim obrazec As New izpisZAS(TABELABindingSource.Current, CDate(Datum.Value))
            obrazec.Show()
            Setnormal()
        Else
            MsgBox("Izberi zasebnika / lastnika ", MsgBoxStyle.Information, "POZOR!")
        End If
    End Sub
    ''' <summary>
    ''' Clears the table and refills it with a fixed list, so any rows added by hand are lost.
    ''' </summary>
    Private Sub NapolniIzpostave()
        WNDATA.CNexecute(ocnod, "delete * from zasdavcne")
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"09064", "Dav. izp. Maribor"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"09021", "Dav. izp. Lenart"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"09050", "Dav. izp. Slovenska Bistrica"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"14042", "Dav. izp. Ptuj"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"21043", "Dav. izp. Radlje ob Dravi"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04003", "Dav. izp. Celje"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04020", "Dav. izp. Laško"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04051", "Dav. izp. Slovenske konjice"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04052", "Dav. izp. Šentjur pri Celju"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04054", "Dav. izp. Šmarje pri Jelšah"})
        WNDATA.INSERTDR(ocnod, "ZASdavcne", {"sifra", "naziv"}, {"04062", "Dav. izp. Žalec", "MF DURS"})

    End Sub
    Private Sub NapolniKonstante()
        WNDATA.CNexecute(ocnod, "delete * from ZASkonst")
        ' Both constants start at zero value and zero percent.
        WNDATA.INSERTDR(ocnod, "ZASkonst", {"sifra", "naziv", "vrednost", "procent"}, {"01", "Osnova", 0, 0})
        WNDATA.INSERTDR(ocnod, "ZASkonst", {"sifra", "naziv", "vrednost", "procent"}, {"02", "Mesečno število ur", 0, 0})
    End Sub 'NapolniKonstante
    Private Sub NapolniPrispevke()
        WNDATA.CNexecute(ocnod, "delete * from ZASprisp")
        ' In each row procent is the sum of the two parts, e.g. 24.35 = 15.5 + 8.85 and 12.92 =
        ' 6.36 + 6.56. Rows that share a reference and account also share the payment text.
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"01", "Prisp.za pok.in inv.zav.", 24.35, 15.5, 8.85, "Prisp.za pok.in inv.zav.", "19", "44008", "A", "50", "00", "01100-8882000003", "Prehodni davčni podračun-ZPIZ"})
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"02", "Prisp.za zav.dobo s pov.", 0, 0, 0, "Prisp.za pok.in inv.zav.", "19", "44008", "A", "50", "00", "01100-8882000003", "Prehodni davčni podračun-ZPIZ"})
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"03", "Prisp.za primer bolezni", 12.92, 6.36, 6.56, "Prisp.za primer bolezni", "19", "45004", "A", "50", "00", "01100-8883000073", "Prehodni davčni podračun-ZZZS"})
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"04", "Prisp.za primer poškodb pri delu", 0.53, 0, 0.53, "Prisp.za primer bolezni", "19", "45004", "A", "50", "00", "01100-8883000073", "Prehodni davčni podračun-ZZZS"})
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"05", "Prisp.za starševsko varstvo", 0.2, 0.1, 0.1, "Drugi prispevki", "19", "99996", "A", "50", "00", "01100-8881000030", "Preh.davčni podračun-proračun"})
        WNDATA.INSERTDR(ocnod, "ZASprisp", {"sifra", "naziv", "procent", "procentiz", "procentna", "besedilo1", "model", "sklic", "sif1", "sif2", "sif3", "ziro", "besedilo2"}, {"06", "Prisp.za zaposlovanje", 0.2, 0.14, 0.06, "Drugi prispevki", "19", "99996", "A", "50", "00", "01100-8881000030", "Preh.davčni podračun-proračun"})
    End Sub 'napolni prispevke
    Private Sub ToolStripButtonNapolni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNapolni.Click
        ' Only Yes continues; each table is emptied before it is refilled, so existing contents
        ' are replaced.
        If MsgBox("Ste prepričani, da želite ponastaviti šifrant prispevkov - obstoječa vsebina se bo prekrila?", MsgBoxStyle.YesNo, "Opozorilo") = MsgBoxResult.Yes Then
            SetHourglass()
            NapolniPrispevke()
            NapolniIzpostave()
            NapolniKonstante()
            Setnormal()
            MsgBox("Prispevki so ponastavljeni.", MsgBoxStyle.Information, "Opravilo je končano!")
        End If
    End Sub
    Private Sub Gumbini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbini.Click
        Dim opd As New OpenFileDialog
        opd.Title = "Izberite menijsko datoteko "
        opd.InitialDirectory = Application.StartupPath
        ' The filter only shows files whose names start with gk.
        opd.Filter = "Meni datoteka(*.ini)|gk*.ini"
        opd.FilterIndex = 2
        opd.RestoreDirectory = True
        If opd.ShowDialog() = DialogResult.OK Then
            iz_ini.Text = opd.FileName
            ' The picked path goes through the same handling as a typed path.
            iz_iniValidated()
        End If
    End Sub
    Private Sub iz_ini_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iz_ini.Validated
        ' The path entered by hand is handled by the same routine that runs after the file dialog.
        iz_iniValidated()
    End Sub
End Class
