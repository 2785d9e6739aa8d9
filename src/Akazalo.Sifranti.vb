' Checks the database links behind two server-side objects and opens the program's code-list and
' setup forms. Showlink compares the path taken from the ocnPART and ocnwis connection strings
' with the source named in the definitions of partner and NALOGI, read through the given
' connection. It shows both texts and paints each group box red when they differ. The reset and
' save buttons pass ocnod to the Osvezi and Shrani methods. pisi_ulog_vstop and pisi_ulog_izstop
' share Ulogkljuc: entry must run first to insert a ulog row and keep its key, and exit stamps
' that row and clears the key.
Imports System.Data.SqlClient
Imports System.io

Partial Public Class Akazalo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ocn argument is used only to run sp_helptext, while the expected paths come from the
    ''' fields ocnPART and ocnwis, so the two links can point at other servers than the one being
    ''' checked.
    ''' </summary>
    Public Sub Showlink(ByVal ocn As SqlConnection)
        GBlink.Visible = True
        Dim RABSTRING As String
        Dim STARISTRING As String
        RABSTRING = izloci_pot(ocnPART.ConnectionString)
        LPartlink.Text = RABSTRING
        Dim ISTASTRING As String = ""
        ' Najdiv is expected to put the definition text into ISTASTRING; because it starts empty,
        ' a result with no text ends up unequal to the expected string and the box turns red.
        WNDATA.Najdiv(ocn, "sp_helptext partner", ISTASTRING)
        Dim MK As Integer
        MK = InStr(ISTASTRING, "from", CompareMethod.Text)
        ' Drops everything before the first "from", matched without regard to case, so the view
        ' header and column list do not take part in the comparison.
        If MK > 0 Then ISTASTRING = Mid(ISTASTRING, MK)
        MK = InStr(ISTASTRING, ".dbo.", CompareMethod.Text)
        ' Keeps text up to and including ".dbo" but not its trailing dot, e.g. "from
        ' Srv.Baza.dbo.partner" has ".dbo." at position 14, Left(17) gives "from Srv.Baza.dbo".
        If MK > 0 Then ISTASTRING = Microsoft.VisualBasic.Left(ISTASTRING, MK + 3)
        STARISTRING = "from " & RABSTRING
        ' Both sides are upper-cased, so only spelling matters, not case; if "from" or ".dbo." was
        ' not found, the untrimmed text is compared and will not match.
        If STARISTRING.ToUpper = ISTASTRING.ToUpper Then
            GBpartlink.BackColor = Color.FromKnownColor(KnownColor.Window)
        Else
            GBpartlink.BackColor = Color.Red
        End If
        ' The trimmed definition is shown whether or not it matched, so the user can see the
        ' actual source next to the expected one in LPartlink.
        PartLink.Text = ISTASTRING

        RABSTRING = izloci_pot(ocnwis.ConnectionString)
        Lwislink.Text = RABSTRING
        ' Cleared so the partner definition left in the variable is not compared again if Najdiv
        ' returns nothing for NALOGI.
        ISTASTRING = ""
        WNDATA.Najdiv(ocn, "sp_helptext NALOGI", ISTASTRING)
        MK = InStr(ISTASTRING, "from", CompareMethod.Text)
        If MK > 0 Then ISTASTRING = Mid(ISTASTRING, MK)
        MK = InStr(ISTASTRING, ".dbo.", CompareMethod.Text)
        If MK > 0 Then ISTASTRING = Microsoft.VisualBasic.Left(ISTASTRING, MK + 3)
        STARISTRING = "from " & RABSTRING
        If STARISTRING.ToUpper = ISTASTRING.ToUpper Then
            GBWISLINK.BackColor = Color.FromKnownColor(KnownColor.Window)
        Else
            GBWISLINK.BackColor = Color.Red
        End If
        Wislink.Text = ISTASTRING
    End Sub

    ''' <summary>
    ''' Refreshes the partner link before saving, so the saved state is the refreshed one;
    ''' GumbPartShrani saves without refreshing.
    ''' </summary>
    Private Sub GumbPartponastavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPartponastavi.Click
        Me.Osvezipartlink(ocnod)
        Me.Shranipartlink(ocnod)
    End Sub

    Private Sub GumbPartShrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbpartShrani.Click
        Me.Shranipartlink(ocnod)
    End Sub

    Private Sub Gumbwisponastavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbwisponastavi.Click
        ' Same refresh-then-save order as the partner reset, applied to the NALOGI link.
        Me.OsveziWISlink(ocnod)
        Me.ShraniWISlink(ocnod)
    End Sub

    Private Sub GumbwisShrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbWisshrani.Click
        Me.ShraniWISlink(ocnod)
    End Sub

    Private Sub gumbpomoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbpomoc.Click
        ' Opens the help page in a separate viewer form rather than an external browser.
        Dim vw As New FormWEBL
        vw.StartingAdress.Text = "http://www.help-portal.example/index.htm"
        vw.Show()
    End Sub

    Private Sub GumbPogodbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPogodbe.Click
        Vrek2.Show()
    End Sub

    Private Sub Gumbdodatki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbdodatki.Click
        sifdodatki.Show()
    End Sub

    Private Sub Gumbsifodteg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbsifodteg.Click
        sifodtegljaji.Show()
    End Sub

    Private Sub gumbtecaji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbtecaji.Click
        sifprispevki.Show()
    End Sub

    Private Sub GUMBOlajšave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBOlajšave.Click
        sifolajsave.Show()
    End Sub

    Private Sub Buttondoh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondoh.Click
        sifdohodnine.Show()
    End Sub

    Private Sub Buttonlestvica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonlestvica.Click
        siflestvica.Show()
    End Sub

    Private Sub Buttondavcne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondavcne.Click
        sifdavcne.Show()
    End Sub

    Private Sub ButtonRelacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRelacije.Click
        sifrelacije.Show()
    End Sub

    Private Sub Buttonminulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonminulo.Click
        sifminulo.Show()
    End Sub

    Private Sub Buttondrzave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondrzave.Click
        sifdrzave.Show()
    End Sub

    Private Sub ButtonObcine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonObcine.Click
        sifobcine.Show()
    End Sub

    Private Sub ButtonSkupineprispevkov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSkupineprispevkov.Click
        sifskupineprisp.Show()
    End Sub

    Private Sub gumbzaposleni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbzaposleni.Click
        ' ShowForm is called with Maximized for the employee, Sifvp and sifKONTI forms and with
        ' Normal for the others; the rest of the buttons call Show on the form directly.
        ShowForm(sifzaposleni, False, FormWindowState.Maximized)
    End Sub

    Private Sub GUMBVK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBVK.Click
        ShowForm(Sifvp, False, FormWindowState.Maximized)
    End Sub

    Private Sub ButtonNastavitevtem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNastavitevtem.Click
        sifdeftem.Show()
    End Sub

    Private Sub Gumnkontirazlik_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumnkontirazlik.Click
        sifosnove.Show()
    End Sub

    Private Sub Buttonrazredi_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonrazredi.Click
        sifrazredi.Show()
    End Sub

    Private Sub GumbObracun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbObracun.Click
        OBRACUNI.Show()
    End Sub

    Private Sub Buttondelovnamesta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondelovnamesta.Click
        sifdelovnamesta.Show()
    End Sub

    Private Sub Buttonenote_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonenote.Click
        sifenote.Show()
    End Sub

    Private Sub Gumbvirmani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbvirmani.Click
        ShowForm(netovbruto, False, FormWindowState.Normal)
    End Sub


    Private Sub ButtonDopust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDopust.Click
        ShowForm(sifdopust, False, FormWindowState.Normal)
    End Sub

    Private Sub ButtonDPZrazredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDPZrazredi.Click
        ShowForm(sifpokrazredi, False, FormWindowState.Normal)
    End Sub

    Private Sub ButtonDPZskupni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDPZskupni.Click
        ShowForm(sifpokskupni, False, FormWindowState.Normal)
    End Sub


    Private Sub Buttonnastavitevvirmmanov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonnastavitevvirmanov.Click
        ShowForm(sifvnosnastavitev, False, FormWindowState.Normal)
    End Sub

    Private Sub Button7_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ShowForm(FrmDBsync, False, FormWindowState.Normal)
    End Sub

    Private Sub ButtonZasebniki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZasebniki.Click
        ShowForm(sifzapSP, False, FormWindowState.Normal)
    End Sub

    Public Sub pisi_ulog_vstop()
        Try
            Ulogkljuc = 0
            ' Ulogkljuc is zeroed first and passed as the last INSERTDR argument to receive the
            ' new row's key; the row records the user, the entry time and the data source plus the
            ' name from izloci_sqlime.
            WNDATA.INSERTDR(ocnod, "ulog", New String() {"uporabnik", "datum_vstopa", "odprta_baza"}, New Object() {m_userlog, Now(), ocnod.DataSource & "  " & WNDATA.izloci_sqlime(cnod)}, , Ulogkljuc)
        Catch ex As Exception
            ' Any failure of the insert, such as a missing ulog table or column, is reported as a
            ' critical message saying the database must be upgraded before this program version is
            ' used.
            MsgBox("Za pravilno delovanje nove verzije programa je obvezna predhodna nadgradnja podatkovne baze! Obrnite se na vzdrževalca preogramske opreme.", MsgBoxStyle.Critical, "Opozorilo")
        End Try
    End Sub

    Public Sub pisi_ulog_izstop()
        ' A negative key means no entry row is open, so nothing is updated.
        If Ulogkljuc >= 0 Then
            Try
                ' Errors are swallowed so a failed update cannot stop the exit path.
                WNDATA.updateDR(ocnod, "ulog", New String() {"datum_izstopa"}, New Object() {Now()}, "where kljuc=" & Ulogkljuc)
            Catch ex As Exception
            End Try
        End If
        ' Set to -1 in every case, so a second call does not stamp the same row again.
        Ulogkljuc = -1
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowForm(sifbanke, False, FormWindowState.Normal)
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ShowForm(sifKONTI, False, FormWindowState.Maximized)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Opened with Show like most launchers here, not through ShowForm.
        sifprometn.Show()
    End Sub

End Class
