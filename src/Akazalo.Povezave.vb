Partial Public Class Akazalo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles clicks on AMenu items; it is wired outside this file. Items are named "AmenuItem"
    ''' plus the selection value, so the old item is found by the current m_izbrano before the
    ''' sender's Tag replaces it. Changing the order would uncheck the newly chosen item instead.
    ''' </summary>
    Private Sub AMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim menuClicked As ToolStripMenuItem
        menuClicked = AMenu.DropDownItems.Item("AmenuItem" & m_izbrano)
        menuClicked.Checked = False

        ' sender is typed Object, so Checked and Tag are resolved late-bound at run time.
        sender.checked = True
        m_izbrano = sender.tag
        ' Runs the exit logging and closes every connection before Odpribaze(False) reopens them
        ' for the new selection.
        pisi_ulog_izstop()
        ZapriCN()
        Odpribaze(False)
        ' InStr returns 0 when "Arhiv" is absent, and CompareMethod.Text ignores case. So a firm
        ' name such as "ARHIV 2" stops the choice from being saved to the INI file.
        If InStr(Nfirma, "Arhiv", CompareMethod.Text) = 0 Then
            INIWrite(INIF, "PROGRAM", "IZBRANO", m_izbrano)
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it only runs if attached elsewhere.
    ''' </summary>
    Private Sub gumbpartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Sifvp.Show()

    End Sub
   Private Sub GumbIzpisiGK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbIzpisiGK.Click
        IzpisiOD.Show()
    End Sub
    Private Sub GUMBpartskup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        sifpartskup.Show()
    End Sub
    Private Sub GUMBposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBposta.Click
        sifposta.Show()
    End Sub

    Private Sub GUMBmaticni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBmaticni.Click
        Vmaticni.Show()
    End Sub
    Private Sub GUMBuporabniki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBuporabniki.Click
        ' Unlike the other buttons, which show a default instance reused on every click, this
        ' creates a fresh form each time and passes M_PROGRAM.
        Dim frmUporabniki As New Sifuporabniki(M_PROGRAM)
        frmUporabniki.Show()
    End Sub
    
    Private Sub GUMBstrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBstrm.Click
        Sifstrm.Show()
    End Sub

    

    ''' <summary>
    ''' Closes the four main connections if they are not already closed, then disposes them. An
    ''' exception from any call ends the sequence at that point and is discarded, so the connections
    ''' after it in the list are left as they were. The log connections used by archiving are not
    ''' touched here.
    ''' </summary>
    Sub ZapriCN()
        Try

            If ocnPART.State <> ConnectionState.Closed Then ocnPART.close()
            If ocnwis.State <> ConnectionState.Closed Then ocnwis.close()
            If ocnod.State <> ConnectionState.Closed Then ocnod.close()
            If ocngk.State <> ConnectionState.Closed Then ocngk.close()
            ocnPART.dispose()
            ocnwis.dispose()
            ocnod.dispose()
            ocngk.dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GUMBbvartner_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUMBbvartner.Click
        ' SamoNovi is set before Show so the form already has it when it opens. Pokazipart("") is
        ' then called on the shown form.
        sifpartner.SamoNovi = True
        sifpartner.Show()
        sifpartner.Pokazipart("")
    End Sub

    Private Sub Gumbskupine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbskupine.Click
        sifpartskup.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The hourglass cursor covers all three reindex calls, which run one after another on the
        ' OD, PART and WIS connections.
        SetHourglass()
        Vbzip.reindex(ocnod)
        Vbzip.reindex(ocnPART)
        Vbzip.reindex(ocnwis)
        Setnormal()

    End Sub

    Private Sub Gumbpartnerji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbpartnerji.Click
        sifpartner.Show()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5 passes True and Button6 passes False as the first argument. When chkArhivLog is
        ' checked, the three log connections are also handed to arhiv.
        If chkArhivLog.Checked Then
            Vbzip.arhiv(True, ocnod, ocnPART, ocnwis, ocnODlog, ocnPARTlog, ocnWISlog)
        Else
            Vbzip.arhiv(True, ocnod, ocnPART, ocnwis, ocngk)
        End If
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If chkArhivLog.Checked Then
            Vbzip.arhiv(False, ocnod, ocnPART, ocnwis, ocnODlog, ocnPARTlog, ocnWISlog)
        Else
            Vbzip.arhiv(False, ocnod, ocnPART, ocnwis)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes this a one-shot tick, so the key file is sent once per
        ' enable.
        Timer1.Enabled = False
        Vbzip.posljiKeyFile(Application.ProductName, WNkey, False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button stays disabled while the check runs, so repeated clicks cannot start it
        ' twice. The key file is sent only when TestPosodobitveLokalno returns False.
        Button1.Enabled = False
        SetHourglass()
        If Not Vbzip.TestPosodobitveLokalno() Then
            Vbzip.posljiKeyFile(Application.ProductName, WNkey, False)
        End If
        Setnormal()
        Button1.Enabled = True
    End Sub

    
    Private Sub gumbregistracija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbregistracija.Click
        FrmRegister.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills a tab's contents when it is selected. "Oprogramu" reads the SS and RS values from the
    ''' WN2000 section of inifw, using keys prefixed with the product name. "Vzdrzevanje" refreshes
    ''' the link display for the main database connection ocnod.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.Name = "Oprogramu" Then
            Akazaloss.Text = INIRead(inifw, "WN2000", Application.ProductName & "SS")
            AkazaloRS.Text = INIRead(inifw, "WN2000", Application.ProductName & "RS")
            Akazalokljuc.Text = WNkey
            Dim myFileInfo As New System.IO.FileInfo(Application.ExecutablePath)
            ' Assigning the Date to Text relies on VB's implicit conversion to a string.
            Ldatumexe.Text = myFileInfo.LastWriteTime
            myFileInfo = Nothing
        ElseIf TabControl1.SelectedTab.Name = "Vzdrzevanje" Then
            Showlink(ocnod)
        End If
    End Sub


    ''' <summary>
    ''' The ocn argument is never read; its type only selects the overload. For example, a label of
    ''' C:\data\part.mdb gives ";DATABASE=C:\data\part.mdb". The group box is reset to the neutral
    ''' colour because the box now matches its label.
    ''' </summary>
    Sub Osvezipartlink(ByVal ocn As OleDb.OleDbConnection)
        PartLink.Text = ";DATABASE=" & LPartlink.Text
        GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)

    End Sub

    ''' <summary>
    ''' The SQL form of the link is "from " plus the label text, e.g. "from Partnerji.dbo".
    ''' </summary>
    Sub Osvezipartlink(ByVal ocn As SqlClient.SqlConnection)
        PartLink.Text = "from " & LPartlink.Text
        GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
    End Sub

    ''' <summary>
    ''' Same as the OleDb Osvezipartlink, but for the WIS link box, label and group box.
    ''' </summary>
    Sub OsveziWISlink(ByVal ocn As OleDb.OleDbConnection)
        Wislink.Text = ";DATABASE=" & Lwislink.Text
        GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)

    End Sub

    Sub OsveziWISlink(ByVal ocn As SqlClient.SqlConnection)
        Wislink.Text = "from " & Lwislink.Text
        GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
    End Sub

    ''' <summary>
    ''' Saves the partner link for a file-based main database. It needs user level "00", an existing
    ''' file at the link path and a Yes confirmation. If the link file differs from the path in
    ''' ocnPART's connection string, a second confirmation is asked. Finally, wpcsetlink stores the
    ''' full link text in the main database found from ocn.
    ''' </summary>
    Sub Shranipartlink(ByVal ocn As OleDb.OleDbConnection)
        Dim poviczaGK, poviczaPARTNER As String
        Dim znesproblemom As Boolean

        If M_nivo <> "00" Then
            Beep()
            MsgBox("Potreben nivo uporabnika 00!", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        poviczaGK = Lpartlink.Text
        ' Stripping the prefix turns the stored link form back into a bare file path for the
        ' existence check.
        poviczaPARTNER = Partlink.Text.Replace(";DATABASE=", "")
        If Not System.IO.File.Exists(poviczaPARTNER) Then
            MsgBox("Nepravilna pot!, Baza s tašno potjo ne obstaja.", MsgBoxStyle.Exclamation, "opozorilo")
            Exit Sub
        End If
        If MsgBox("Ste prepričani, da želite spremeniti nastavitev za povezavo podatkovnih baz?", MsgBoxStyle.YesNoCancel, "SPREMEMBA SISTEMSKE NASTAVITVE") <> MsgBoxResult.Yes Then Exit Sub
        znesproblemom = False
        ' Different path texts are still accepted silently when both files have the same length
        ' and UTC write time, because the link is then treated as a copy of the same file. Any
        ' other difference turns the box red and sets the flag for the second prompt.
        If poviczaGK.ToUpper <> poviczaPARTNER.ToUpper Then
            Try
                Dim myFileInfo As New System.IO.FileInfo(poviczaGK)
                Dim myFileInfoPARTNER As New System.IO.FileInfo(poviczaPARTNER)
                If myFileInfo.Length = myFileInfoPARTNER.Length AndAlso myFileInfo.LastWriteTimeUtc = myFileInfoPARTNER.LastWriteTimeUtc Then
                    GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
                Else
                    GBpartlink.BackColor = System.Drawing.Color.Red
                    znesproblemom = True
                End If
            Catch ex As Exception

            End Try
        End If
        If znesproblemom Then
            If MsgBox("Definirana pot za link se ne ujema z potjo za partnerje v definicijski (.ini) datoteki! Ste prepričani, da želite vzpostaviti takšen link? ", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then Exit Sub
        Else
            Me.GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
        End If
        Dim poviczaOD As String
        poviczaOD = vbmir.izloci_pot(ocn.ConnectionString)
        Vbzip.wpcsetlink(poviczaOD, Me.PartLink.Text)

    End Sub

    ''' <summary>
    ''' SQL variant. The database name is taken from the "from &lt;db&gt;.dbo" text; VB's Replace is
    ''' case-sensitive by default, so only a lowercase ".dbo" is removed. The name must exist on the
    ''' server according to EXISTSDB. The PARTNER view is then rebuilt to point at that database.
    ''' </summary>
    Sub Shranipartlink(ByVal ocn As SqlClient.SqlConnection)
        Dim poviczaGK, poviczaPARTNER As String
        Dim znesproblemom As Boolean
        If M_nivo <> "00" Then
            Beep()
            MsgBox("Potreben nivo uporabnika 00!", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        poviczaGK = Lpartlink.Text
        poviczaPARTNER = Partlink.Text.Replace("from ", "")
        poviczaPARTNER = Replace(poviczaPARTNER, ".dbo", "")
        If Not EXISTSDB(ocn, poviczaPARTNER) Then
            MsgBox("Baza " & poviczaPARTNER & " ne obstaja v SQL strežniku. Povezava ni možna", MsgBoxStyle.Exclamation, "opozorilo")
            Exit Sub
        End If

        If MsgBox("Ste prepričani, da želite spremeniti nastavitev za povezavo podatkovnih baz?", MsgBoxStyle.YesNoCancel, "SPREMEMBA SISTEMSKE NASTAVITVE") <> MsgBoxResult.Yes Then Exit Sub

        ' The label holds "<db>.dbo" while the name has no suffix, so ".DBO" is appended before
        ' comparing. For example, "Partnerji.dbo" matches the name "Partnerji" when both are
        ' upper-cased.
        If poviczaGK.ToUpper <> poviczaPARTNER.ToUpper & ".DBO" Then
            If MsgBox("Definirana pot za link se ne ujema z potjo za partnerje v definicijski (.ini) datoteki! Ste prepričani, da želite vzpostaviti takšen link? ", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then Exit Sub
        Else
            Me.GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
        End If
        ' The old view is dropped first so that CREATE VIEW can reuse the name PARTNER.
        CNexecute(ocn, "DROP VIEW PARTNER ")
        Application.DoEvents()
        Dim query As String = "CREATE VIEW PARTNER"
        ' For the name "Partnerji", this builds "CREATE VIEW PARTNER AS SELECT * from
        ' Partnerji.dbo.PARTNER".
        query = query & " AS SELECT  *  from " & poviczaPartner & ".dbo.PARTNER"
        CNexecute(ocn, query)

    End Sub

    ''' <summary>
    ''' Mirrors the OleDb Shranipartlink for the WIS link: same level, file and confirmation checks,
    ''' compared against ocnwis's path. It writes through WISsetlink and reuses the partner wording
    ''' in its messages.
    ''' </summary>
    Sub ShraniWISlink(ByVal ocn As OleDb.OleDbConnection)
        Dim poviczaGK, poviczaWIS As String
        Dim znesproblemom As Boolean
        If M_nivo <> "00" Then
            Beep()
            MsgBox("Potreben nivo uporabnika 00!", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        poviczaGK = LwisLink.Text
        poviczaWIS = WisLink.Text.Replace(";DATABASE=", "")
        If Not System.IO.File.Exists(poviczaWIS) Then
            MsgBox("Nepravilna pot!, Baza s tašno potjo ne obstaja.", MsgBoxStyle.Exclamation, "opozorilo")
            Exit Sub
        End If
        If MsgBox("Ste prepričani, da želite spremeniti nastavitev za povezavo podatkovnih baz?", MsgBoxStyle.YesNoCancel, "SPREMEMBA SISTEMSKE NASTAVITVE") <> MsgBoxResult.Yes Then Exit Sub
        znesproblemom = False
        If poviczaGK.ToUpper <> poviczaWIS.ToUpper Then
            Try
                Dim myFileInfo As New System.IO.FileInfo(poviczaGK)
                Dim myFileInfoWIS As New System.IO.FileInfo(poviczaWIS)
                ' A matching length and UTC write time on differently named files counts as the
                ' same database, as in the partner version.
                If myFileInfo.Length = myFileInfoWIS.Length AndAlso myFileInfo.LastWriteTimeUtc = myFileInfoWIS.LastWriteTimeUtc Then
                    Me.GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
                Else
                    Me.GBWISLINK.BackColor = System.Drawing.Color.Red
                    znesproblemom = True
                End If
            Catch ex As Exception

            End Try
        End If
        If znesproblemom Then
            If MsgBox("Definirana pot za link se ne ujema z potjo za partnerje v definicijski (.ini) datoteki! Ste prepričani, da želite vzpostaviti takšen link? ", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then Exit Sub
        Else
            Me.GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
        End If
        Dim poviczaOD As String
        poviczaOD = vbmir.izloci_pot(ocn.ConnectionString)
        Vbzip.WISsetlink(poviczaOD, Me.WisLink.Text)
    End Sub

    ''' <summary>
    ''' SQL WIS variant. After the same name, existence and confirmation checks, it rebuilds two
    ''' views, KONTI and NALOGI, over the chosen database's konti and nalogi tables.
    ''' </summary>
    Sub ShraniWISlink(ByVal ocn As SqlClient.SqlConnection)
        Dim poviczaGK, poviczaWIS As String
        Dim znesproblemom As Boolean
        If M_nivo <> "00" Then
            Beep()
            MsgBox("Potreben nivo uporabnika 00!", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        poviczaGK = LwisLink.Text
        poviczaWIS = WisLink.Text.Replace("from ", "")
        poviczaWIS = Replace(poviczaWIS, ".dbo", "")

        If Not EXISTSDB(ocn, poviczaWIS) Then
            MsgBox("Baza " & poviczaWIS & " ne obstaja v SQL strežniku. Povezava ni možna", MsgBoxStyle.Exclamation, "opozorilo")
            Exit Sub
        End If
        If MsgBox("Ste prepričani, da želite spremeniti nastavitev za povezavo podatkovnih baz?", MsgBoxStyle.YesNoCancel, "SPREMEMBA SISTEMSKE NASTAVITVE") <> MsgBoxResult.Yes Then Exit Sub
        If poviczaGK.ToUpper <> poviczaWIS.ToUpper & ".DBO" Then
            If MsgBox("Definirana pot za link se ne ujema z potjo za partnerje v definicijski (.ini) datoteki! Ste prepričani, da želite vzpostaviti takšen link? ", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then Exit Sub
        Else
            Me.GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.GradientActiveCaption)
        End If
        CNexecute(ocn, "DROP VIEW KONTI ")
        Application.DoEvents()
        Dim query As String = "CREATE VIEW KONTI"
        query = query & " AS SELECT  *  from " & poviczaWIS & ".dbo.konti"
        CNexecute(ocn, query)

        ' NALOGI is rebuilt the same way as KONTI, by dropping it and creating it again over
        ' <db>.dbo.nalogi.
        CNexecute(ocn, "DROP VIEW NALOGI ")
        Application.DoEvents()
        query = "CREATE VIEW NALOGI"
        query = query & " AS SELECT  *  from " & poviczaWIS & ".dbo.nalogi"
        CNexecute(ocn, query)

    End Sub

    ''' <summary>
    ''' Shows the link group and compares, for each link, the path in the live connection string
    ''' with the link stored in the main database. When the texts are equal, the box colour is left
    ''' unchanged. Only the ";DATABASE=" form is stripped here, so only file links give a bare path
    ''' to compare.
    ''' </summary>
    Sub Showlink(ByVal ocn As OleDb.OleDbConnection)
        Dim poviczaPART1, poviczaPART2 As String
        Dim poviczaWIS1, poviczaWIS2 As String
        Dim poviczaOD As String
        GBlink.Visible = True
        poviczaPART1 = vbmir.izloci_pot(ocnPART.connectionstring)
        LPartlink.Text = poviczaPART1
        poviczaOD = vbmir.izloci_pot(ocn.connectionstring)
        ' Both stored links are read from the main database path taken from the ocn argument, not
        ' from ocnPART or ocnwis.
        PartLink.Text = Vbzip.wpcGetlink(poviczaOD)

        poviczaPART2 = PartLink.Text.Replace(";DATABASE=", "")

        If poviczaPART1.ToUpper <> poviczaPART2.ToUpper Then
            Try
                Dim myFileInfo As New System.IO.FileInfo(poviczaPART1)
                Dim myFileInfoPART As New System.IO.FileInfo(poviczaPART2)
                ' Equal length and UTC write time mark the files as copies and set the Window
                ' colour. Here a match uses Window, whereas the Shrani routines set
                ' GradientActiveCaption.
                If myFileInfo.Length = myFileInfoPART.Length AndAlso myFileInfo.LastWriteTimeUtc = myFileInfoPART.LastWriteTimeUtc Then
                    Me.GBpartlink.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)
                Else
                    Me.GBpartlink.BackColor = System.Drawing.Color.Red
                End If
            Catch ex As Exception
                ' FileInfo.Length throws for a missing file, so a link to a non-existent file
                ' always ends up red.
                Me.GBpartlink.BackColor = System.Drawing.Color.Red
            End Try
        End If
        poviczaWIS1 = vbmir.izloci_pot(ocnwis.connectionstring)
        Lwislink.Text = poviczaWIS1
        Wislink.Text = Vbzip.WISGetlink(poviczaOD)

        poviczaWIS2 = Wislink.Text.Replace(";DATABASE=", "")

        If poviczaWIS1.ToUpper <> poviczaWIS2.ToUpper Then
            Try
                Dim myFileInfo As New System.IO.FileInfo(poviczaWIS1)
                Dim myFileInfoWIS As New System.IO.FileInfo(poviczaWIS2)
                If myFileInfo.Length = myFileInfoWIS.Length AndAlso myFileInfo.LastWriteTimeUtc = myFileInfoWIS.LastWriteTimeUtc Then
                    Me.GBWISLINK.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)
                Else
                    Me.GBWISLINK.BackColor = System.Drawing.Color.Red
                End If
            Catch ex As Exception
                Me.GBWISLINK.BackColor = System.Drawing.Color.Red

            End Try
        End If

    End Sub


End Class
