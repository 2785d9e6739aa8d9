''' <summary>
''' The main window as the start opens it: OD.INI and the databases are temporary copies in one
''' folder (the ini's folder, so deldir), the user's ini too; dialogs that open on the way
''' (registration, messages) are answered Yes where they ask, else closed.
''' </summary>
Public Class AkazaloTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder, because xUnit builds a new instance of the class for every
    ''' Fact. Dispose deletes the folder recursively.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "akazalo_" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' This second company folder gets its own copies of the databases. The appended FIRMA3 and
    ''' FIRMA1 sections both point their working folder at it.
    ''' </summary>
    Private ReadOnly druga As String = Path.Combine(dir, "druga")
    ''' <summary>
    ''' The timer starts enabled with the fixture and ticks on the UI thread every 100 ms. It fires
    ''' while a modal dialog pumps messages or during DoEvents, which is how Odgovori reaches
    ''' dialogs that block the constructor or a click.
    ''' </summary>
    Private WithEvents odgovor As New Timer With {.Interval = 100, .Enabled = True}
    Private f As Akazalo

    Public Sub New()
        ' The seven databases are copied into both folders, so switching companies finds a full
        ' set. gk_log.mdb is not among them.
        For Each d As String In {dir, druga}
            Directory.CreateDirectory(d)
            For Each db As String In {"OD.MDB", "PARTNER.MDB", "WISSIF.MDB", "gk.MDB", "OD_log.mdb", "PARTNER_log.mdb", "WISSIF_log.mdb"}
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", db), Path.Combine(d, db))
            Next
        Next
        ' The template ini is read from src, four folders above the test output folder. It then
        ' goes into the temp folder under OD.INI.
        Dim ini As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "OD.INI"))
        ' The appended text is ini.Substring(ini.IndexOf("od=")), everything from the template's
        ' first "od=" to its end. Each new section therefore repeats the template's settings from
        ' that key on. A template without "od=" gives IndexOf -1, and Substring throws. The
        ' working folder is written with a trailing backslash.
        File.WriteAllText(Path.Combine(dir, "OD.INI"), ini & vbCrLf & "[Program]" & vbCrLf & "SORT=DA" & vbCrLf &
            "[FIRMA3]" & vbCrLf & "firma=Arhiv 2023" & vbCrLf & "Delovni imenik=" & druga & "\" & vbCrLf & ini.Substring(ini.IndexOf("od=")) & vbCrLf &
            "[FIRMA1]" & vbCrLf & "firma=Druga d.o.o." & vbCrLf & "Delovni imenik=" & druga & "\" & vbCrLf & ini.Substring(ini.IndexOf("od=")))
        ' Both the program ini and the user ini are redirected into the temp folder. The
        ' registration the About test writes therefore lands in a copy.
        INIAccess.INIF = Path.Combine(dir, "OD.INI")
        INIAccess.inifw = Path.Combine(dir, "LWNOD.INI")
        ' The program code and the chosen company (index 0, the first section) are set before
        ' Akazalo is constructed and shown.
        vbmir.M_PROGRAM = "OD"
        OD.m_izbrano = 0
        f = New Akazalo
        f.Show()
        ' Lets the form's load and shown handlers, and any dialog the timer answers, run before a
        ' test starts.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList first, because closing a form removes it from the
        ' collection during the loop.
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList
            o.Close()
        Next
        f.Dispose()
        odgovor.Dispose()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Only modal forms are touched, so the main window and forms opened by navigation stay open. A
    ''' modal form is answered with its first button whose DialogResult is Yes or whose text reads
    ''' Yes once the &amp; mnemonic is removed. A modal form with no such button is closed.
    ''' </summary>
    Private Sub Odgovori(ByVal sender As Object, ByVal e As EventArgs) Handles odgovor.Tick
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not o.Modal Then Continue For
            Dim da = o.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.Text.Replace("&", "") = "Yes")
            If da IsNot Nothing Then da.PerformClick() Else o.Close()
        Next
    End Sub

    ' As a user: the button's tab pages are brought forward, then it is clicked.
    Private Shared Sub Pritisni(ByVal b As Button)
        ' Every enclosing TabPage is made the selected tab of its TabControl, innermost first. In
        ' WinForms, PerformClick raises Click only when the button can be selected, and a button
        ' on a hidden page cannot.
        Dim c As Control = b
        Do While c.Parent IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        b.PerformClick()
        ' Runs the handlers and lets the answer timer close any dialog the click left queued.
        Application.DoEvents()
    End Sub

    Private Shared Function Vrednost(ByVal baza As String, ByVal sql As String) As Object
        ' Opens a fresh connection given only the data source, so the check reads the file
        ' independently of the program's own connections. The connection is disposed once the
        ' value is read.
        Dim cn As Object = OleDb.Nov("OleDbConnection", "Data Source=" & baza)
        Vrednost = Pomoc.Vrednost(cn, sql)
        cn.Dispose()
    End Function

    <Fact>
    Public Sub Start_opens_the_company_logs_the_session_and_close_ends_it()
        Assert.Equal("Podjetje d.o.o.", f.Lvrata.Text)
        Assert.Equal("Plače Podjetje d.o.o.", f.Text)
        Assert.StartsWith(dir, f.Akazalodeldir.Text)
        ' The company menu: POTI, then the FIRMAn sections by name ([Program] SORT=DA).
        Assert.Equal({"Podjetje d.o.o.", "Arhiv 2023", "Druga d.o.o."}, f.AMenu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray)
        Assert.True(f.AMenuItem0.Checked)
        ' Minimum-wage contribution codes are added at the start.
        Assert.Equal("14", Vrednost(Path.Combine(dir, "OD.MDB"), "select sifra from prisp where sifra='14'"))
        Dim od As String = Path.Combine(dir, "OD.MDB")
        ' Exactly one session row without an exit date means starting the program logged one open
        ' session.
        Assert.Equal(1L, CLng(Vrednost(od, "select count(*) from ulog where datum_izstopa is null")))
        ' The ledger's change log, named from the ledger's connection as OD's is (izpis_virmanov's Zgodovina).
        Assert.Equal(dir & "\gk_log.mdb", WNDATA.ocngklog.DataSource)
        f.Close()
        ' After Close, no open session is left and there is still just one row. Closing therefore
        ' fills in the exit date of the existing row rather than adding one.
        Assert.Equal(0L, CLng(Vrednost(od, "select count(*) from ulog where datum_izstopa is null")))
        Assert.Equal(1L, CLng(Vrednost(od, "select count(*) from ulog")))
    End Sub

    <Fact>
    Public Sub Company_menu_switches_the_databases_and_remembers_the_choice_but_not_an_archive()
        f.AMenu.DropDownItems("AmenuItem1").PerformClick()
        Application.DoEvents()
        Assert.Equal(1, OD.m_izbrano)
        Assert.Equal("Druga d.o.o.", f.Lvrata.Text)
        Assert.Contains(druga, WNDATA.cnod)
        ' Switching to a company stores its index under PROGRAM/IZBRANO, so the next start opens
        ' it.
        Assert.Equal("1", INIAccess.Getfromini("PROGRAM", "IZBRANO", INIAccess.INIF))
        ' The first company's session is closed, the second one's open.
        Assert.Equal(0L, CLng(Vrednost(Path.Combine(dir, "OD.MDB"), "select count(*) from ulog where datum_izstopa is null")))
        Assert.Equal(1L, CLng(Vrednost(Path.Combine(druga, "OD.MDB"), "select count(*) from ulog where datum_izstopa is null")))
        ' This item opens the archive section. IZBRANO still reads 1 afterwards, so choosing the
        ' archive is not remembered.
        f.AMenu.DropDownItems("AmenuItem3").PerformClick()
        Assert.Equal("ARHIV", f.Lvrata.Text)
        Assert.Equal("1", INIAccess.Getfromini("PROGRAM", "IZBRANO", INIAccess.INIF))
    End Sub

    <Fact>
    Public Sub A_new_company_folder_gets_its_databases_and_their_logs_from_ODMDB()
        ' The program (a copy of its folder, ODMDB beside the exe) starts on company 1, whose folder is new.
        Dim prog As String = Path.Combine(dir, "program"), nova As String = Path.Combine(dir, "nova")
        Directory.CreateDirectory(Path.Combine(prog, "ODMDB"))
        Directory.CreateDirectory(nova)
        Dim izvor As String = AppDomain.CurrentDomain.BaseDirectory
        ' Copies the top-level files of the test output folder and its ODMDB folder. Each relative
        ' path is made by cutting off the output folder's path and a leading "/", so it assumes
        ' Unix separators.
        For Each d As String In Directory.GetFiles(izvor).Concat(Directory.GetFiles(Path.Combine(izvor, "ODMDB")))
            File.Copy(d, Path.Combine(prog, d.Substring(izvor.Length).TrimStart("/"c)))
        Next
        ' Starts from the fixture's ini with the second folder renamed to the new, empty one.
        ' SORT=DA becomes IZBRANO=1, so the started program selects company 1, whose folder is
        ' nova.
        File.WriteAllText(Path.Combine(prog, "OD.INI"), File.ReadAllText(INIAccess.INIF).Replace(druga, nova).Replace("SORT=DA", "IZBRANO=1"))
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", Path.Combine(prog, "CYTELIO.exe")) With {.UseShellExecute = False})
            Dim konec = Now.AddSeconds(60)
            ' Polls every 200 ms for up to 60 seconds until nova\odmdbcreate.ini has a non-empty
            ' NOVO/IMENIK value. The process is then killed. On a timeout the loop just ends, and
            ' the file asserts below fail.
            Do Until INIAccess.Getfromini("NOVO", "IMENIK", Path.Combine(nova, "odmdbcreate.ini")) > "" OrElse Now > konec
                Threading.Thread.Sleep(200)
            Loop
            p.Kill()
        End Using
        ' Eight files are expected, including gk_log.mdb, one more than the fixture copies.
        For Each db As String In {"OD.MDB", "OD_log.mdb", "PARTNER.MDB", "PARTNER_log.mdb", "WISSIF.MDB", "WISSIF_log.mdb", "gk.MDB", "gk_log.mdb"}
            Assert.True(File.Exists(Path.Combine(nova, db)), db)
        Next
    End Sub

    <Fact>
    Public Sub Archive_zips_the_databases_and_with_the_box_the_logs()
        ' Runs the archive once without the logs box and once with it.
        For Each dnevniki As Boolean In {False, True}
            f.chkArhivLog.Checked = dnevniki
            Pritisni(f.Button6)
            ' Single throws if there is no archive or more than one, which is why each pass
            ' deletes its zip.
            Dim zip As String = Directory.GetFiles(dir, "ARHIV_*.zip").Single
            ' The names of the files stand in the zip as plain text.
            Dim vsebina As String = Text.Encoding.ASCII.GetString(File.ReadAllBytes(zip))
            Assert.Contains("WISSIF.MDB", vsebina)
            Assert.Equal(dnevniki, vsebina.Contains("OD_log.mdb"))
            File.Delete(zip)
        Next
    End Sub

    <Fact>
    Public Sub Maintenance_tab_shows_the_links_and_saves_and_resets_them()
        Dim partner As String = vbmir.izloci_pot(WNDATA.CNpart)
        ' The partner link is set to the file the partner connection uses, so it matches and its
        ' group keeps its color. The WIS link is set to gk.MDB, which is not the WIS database.
        Vbzip.wpcsetlink(vbmir.izloci_pot(WNDATA.cnod), ";DATABASE=" & partner)
        Vbzip.WISsetlink(vbmir.izloci_pot(WNDATA.cnod), ";DATABASE=" & Path.Combine(dir, "gk.MDB"))
        Dim barva As Drawing.Color = f.GBpartlink.BackColor
        f.TabControl1.SelectedTab = f.Vzdrzevanje
        Assert.True(f.GBlink.Visible)
        Assert.Equal(partner, f.LPartlink.Text)
        Assert.Equal(";DATABASE=" & partner, f.PartLink.Text)
        Assert.Equal(barva, f.GBpartlink.BackColor)
        ' The WIS link names another file than the ini: red.
        Assert.Equal(Drawing.Color.Red, f.GBWISLINK.BackColor)
        ' Saving needs level 00.
        Dim drugi As String = ";DATABASE=" & Path.Combine(druga, "PARTNER.MDB")
        f.PartLink.Text = drugi
        ' At level 05 the save leaves the stored link unchanged. At 00 the same click stores the
        ' new text.
        vbmir.M_nivo = "05"
        Pritisni(f.GumbpartShrani)
        Assert.Equal(";DATABASE=" & partner, Vbzip.wpcGetlink(vbmir.izloci_pot(WNDATA.cnod)))
        vbmir.M_nivo = "00"
        Pritisni(f.GumbpartShrani)
        Assert.Equal(drugi, Vbzip.wpcGetlink(vbmir.izloci_pot(WNDATA.cnod)))
        ' Resetting rewrites the WIS link from the WIS connection's own path.
        Pritisni(f.Gumbwisponastavi)
        Assert.Equal(";DATABASE=" & vbmir.izloci_pot(WNDATA.CNwis), Vbzip.WISGetlink(vbmir.izloci_pot(WNDATA.cnod)))
    End Sub

    <Fact>
    Public Sub About_tab_shows_the_registration_and_minimum_wage_button_adds_the_codes()
        ' The registration number is written to the user ini before the About tab is selected, so
        ' the tab shows it. The key field stays empty.
        INIAccess.INIWrite(INIAccess.inifw, "WN2000", "CYTELIOSS", "12345")
        f.TabControl1.SelectedTab = f.Oprogramu
        Assert.Equal("12345", f.Akazaloss.Text)
        Assert.Equal("", f.Akazalokljuc.Text)
        Assert.NotEqual("", f.Ldatumexe.Text)
        ' Deletes the two codes' rows. The button is expected to restore eight rows under them.
        WNDATA.CNexecute(WNDATA.ocnod, "delete from sk_prisp where sifra in ('03','07')")
        Pritisni(f.Button9)
        Assert.Equal(8L, CLng(Vrednost(Path.Combine(dir, "OD.MDB"), "select count(*) from sk_prisp where sifra in ('03','07')")))
    End Sub

    <Fact>
    Public Sub Every_navigation_button_opens_its_form()
        ' Maps each button to the type name of the form it should open. Gumbpartnerji and
        ' GUMBbvartner both map to sifpartner.
        Dim gumbi As New Dictionary(Of Button, String) From {
            {f.GumbObracun, "OBRACUNI"}, {f.gumbzaposleni, "sifzaposleni"}, {f.GumbIzpisiGK, "IzpisiOD"}, {f.GumbPogodbe, "Vrek2"},
            {f.Button8, "sifprometn"}, {f.ButtonZasebniki, "sifzapSP"}, {f.Gumbvirmani, "netovbruto"}, {f.GUMBVK, "Sifvp"},
            {f.gumbpomoc, "FormWEBL"}, {f.Gumbdodatki, "sifdodatki"}, {f.Gumbsifodteg, "sifodtegljaji"}, {f.gumbtecaji, "sifprispevki"},
            {f.ButtonSkupineprispevkov, "sifskupineprisp"}, {f.GUMBOlajšave, "sifolajsave"}, {f.Buttondoh, "sifdohodnine"},
            {f.Buttonlestvica, "siflestvica"}, {f.Buttonminulo, "sifminulo"}, {f.Buttonrazredi, "sifrazredi"}, {f.Gumnkontirazlik, "sifosnove"},
            {f.ButtonDopust, "sifdopust"}, {f.ButtonRelacije, "sifrelacije"}, {f.ButtonDPZrazredi, "sifpokrazredi"},
            {f.ButtonDPZskupni, "sifpokskupni"}, {f.Gumbpartnerji, "sifpartner"}, {f.GUMBbvartner, "sifpartner"},
            {f.Gumbskupine, "sifpartskup"}, {f.GUMBposta, "sifposta"}, {f.ButtonObcine, "sifobcine"}, {f.Buttondrzave, "sifdrzave"},
            {f.Buttondavcne, "sifdavcne"}, {f.Button3, "sifbanke"}, {f.GUMBmaticni, "Vmaticni"}, {f.GUMBstrm, "Sifstrm"},
            {f.Buttondelovnamesta, "sifdelovnamesta"}, {f.Buttonenote, "sifenote"}, {f.Button4, "sifKONTI"},
            {f.ButtonNastavitevtem, "sifdeftem"}, {f.Buttonnastavitevvirmanov, "sifvnosnastavitev"},
            {f.GUMBuporabniki, "Sifuporabniki"}, {f.Button7, "FrmDBsync"}}
        f.ButtonDPZrazredi.Visible = True ' shown for public administration only
        For Each g In gumbi
            Pritisni(g.Key)
            ' Forms are matched by type name, and exactly one must be open. Disposing it after
            ' each check keeps the next count right, which matters when two buttons open the same
            ' type. The failure message lists every open form with its visibility.
            Dim odprti = Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = g.Value).ToList
            Assert.True(odprti.Count = 1, g.Key.Name & " -> " & g.Value & " " & odprti.Count & " " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(o) o.GetType.Name & ":" & o.Visible)))
            odprti(0).Dispose()
        Next
    End Sub
End Class
