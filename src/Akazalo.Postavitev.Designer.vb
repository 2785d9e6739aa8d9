<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Akazalo
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Layout of the main window: the company menu, the company name, and tabs with the buttons
    ''' (payroll, code lists, maintenance, about). Declared controls that nothing handles or
    ''' reads (knjizi, gumbotvoritev, the menu items Blagajna/Nastavitve/Pomoč/Test, spare panels
    ''' and pictures) are not placed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Timer1 = New System.Windows.Forms.Timer(components)
        Timer1.Interval = 5000
        SuspendLayout()

        MenuStrip1 = New MenuStrip With {.Name = "MenuStrip1"}
        AMenu = New ToolStripMenuItem With {.Name = "AMenu", .Text = "Podjetje"}
        AMenuItem0 = New ToolStripMenuItem With {.Name = "AmenuItem0"}
        AMenu.DropDownItems.Add(AMenuItem0)
        MenuStrip1.Items.Add(AMenu)

        Panel4 = New Panel With {.Name = "Panel4", .Dock = DockStyle.Top, .Height = 40}
        Lvrata = New Label With {.Name = "Lvrata", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft,
            .Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold), .Padding = New Padding(8, 0, 0, 0)}
        Panel4.Controls.Add(Lvrata)

        TabControl1 = New TabControl With {.Name = "TabControl1", .Dock = DockStyle.Fill}
        TabPage1 = Stran(TabControl1, "TabPage1", "Plače")
        TabPage4 = Stran(TabControl1, "TabPage4", "Šifranti")
        Vzdrzevanje = Stran(TabControl1, "Vzdrzevanje", "Vzdrževanje")
        Oprogramu = Stran(TabControl1, "Oprogramu", "O programu")

        ' Plače: the payroll work
        FlowLayoutPanel1 = Tok(TabPage1, "FlowLayoutPanel1")
        GumbObracun = Gumb(FlowLayoutPanel1, "GumbObracun", "Obračun plač")
        gumbzaposleni = Gumb(FlowLayoutPanel1, "gumbzaposleni", "Zaposleni")
        GumbIzpisiGK = Gumb(FlowLayoutPanel1, "GumbIzpisiGK", "Izpisi")
        GumbPogodbe = Gumb(FlowLayoutPanel1, "GumbPogodbe", "Pogodbe in drugi dohodki (REK-2)")
        Button8 = Gumb(FlowLayoutPanel1, "Button8", "Drugi prejemki")
        ButtonZasebniki = Gumb(FlowLayoutPanel1, "ButtonZasebniki", "Zasebniki (s.p.)")
        Gumbvirmani = Gumb(FlowLayoutPanel1, "Gumbvirmani", "Izračun neto v bruto")
        GUMBVK = Gumb(FlowLayoutPanel1, "GUMBVK", "Vrste plačil")
        gumbpomoc = Gumb(FlowLayoutPanel1, "gumbpomoc", "Pomoč")

        ' Šifranti: the code lists, by kind
        TabControl2 = New TabControl With {.Name = "TabControl2", .Dock = DockStyle.Fill}
        TabPage4.Controls.Add(TabControl2)
        TabPage7 = Stran(TabControl2, "TabPage7", "Plače")
        TabPage8 = Stran(TabControl2, "TabPage8", "Partnerji")
        TabPage10 = Stran(TabControl2, "TabPage10", "Podjetje")
        TabPage9 = Stran(TabControl2, "TabPage9", "Uporabniki")
        FlowLayoutPanel2 = Tok(TabPage7, "FlowLayoutPanel2")
        Gumbdodatki = Gumb(FlowLayoutPanel2, "Gumbdodatki", "Dodatki")
        Gumbsifodteg = Gumb(FlowLayoutPanel2, "Gumbsifodteg", "Vrste odtegljajev")
        gumbtecaji = Gumb(FlowLayoutPanel2, "gumbtecaji", "Prispevki")
        ButtonSkupineprispevkov = Gumb(FlowLayoutPanel2, "ButtonSkupineprispevkov", "Skupine prispevkov")
        GUMBOlajšave = Gumb(FlowLayoutPanel2, "GUMBOlajšave", "Olajšave")
        Buttondoh = Gumb(FlowLayoutPanel2, "Buttondoh", "Dohodnina")
        Buttonlestvica = Gumb(FlowLayoutPanel2, "Buttonlestvica", "Lestvica dohodnine")
        Buttonminulo = Gumb(FlowLayoutPanel2, "Buttonminulo", "Minulo delo")
        Buttonrazredi = Gumb(FlowLayoutPanel2, "Buttonrazredi", "Plačni razredi")
        Gumnkontirazlik = Gumb(FlowLayoutPanel2, "Gumnkontirazlik", "Osnove")
        ButtonDopust = Gumb(FlowLayoutPanel2, "ButtonDopust", "Letni dopust")
        ButtonRelacije = Gumb(FlowLayoutPanel2, "ButtonRelacije", "Relacije")
        ButtonDPZrazredi = Gumb(FlowLayoutPanel2, "ButtonDPZrazredi", "Razredi DPZ")
        ButtonDPZskupni = Gumb(FlowLayoutPanel2, "ButtonDPZskupni", "Skupni podatki DPZ")
        FlowLayoutPanel5 = Tok(TabPage8, "FlowLayoutPanel5")
        Gumbpartnerji = Gumb(FlowLayoutPanel5, "Gumbpartnerji", "Partnerji")
        GUMBbvartner = Gumb(FlowLayoutPanel5, "GUMBbvartner", "Novi partnerji")
        Gumbskupine = Gumb(FlowLayoutPanel5, "Gumbskupine", "Skupine partnerjev")
        GUMBposta = Gumb(FlowLayoutPanel5, "GUMBposta", "Pošte")
        ButtonObcine = Gumb(FlowLayoutPanel5, "ButtonObcine", "Občine")
        Buttondrzave = Gumb(FlowLayoutPanel5, "Buttondrzave", "Države")
        Buttondavcne = Gumb(FlowLayoutPanel5, "Buttondavcne", "Davčne izpostave")
        Button3 = Gumb(FlowLayoutPanel5, "Button3", "Banke")
        FlowLayoutPanel6 = Tok(TabPage10, "FlowLayoutPanel6")
        GUMBmaticni = Gumb(FlowLayoutPanel6, "GUMBmaticni", "Matični podatki")
        GUMBstrm = Gumb(FlowLayoutPanel6, "GUMBstrm", "Stroškovna mesta")
        Buttondelovnamesta = Gumb(FlowLayoutPanel6, "Buttondelovnamesta", "Delovna mesta")
        Buttonenote = Gumb(FlowLayoutPanel6, "Buttonenote", "Enote")
        Button4 = Gumb(FlowLayoutPanel6, "Button4", "Konti")
        ButtonNastavitevtem = Gumb(FlowLayoutPanel6, "ButtonNastavitevtem", "Nastavitve temeljnic")
        Buttonnastavitevvirmanov = Gumb(FlowLayoutPanel6, "Buttonnastavitevvirmanov", "Nastavitve virmanov")
        FlowLayoutPanel3 = Tok(TabPage9, "FlowLayoutPanel3")
        GUMBuporabniki = Gumb(FlowLayoutPanel3, "GUMBuporabniki", "Uporabniki")

        ' Vzdrževanje: databases, archive, updates, links
        FlowLayoutPanel4 = Tok(Vzdrzevanje, "FlowLayoutPanel4")
        GroupBox3 = Skupina(FlowLayoutPanel4, "GroupBox3", "Baze", 250, 160)
        Button2 = Gumb(GroupBox3, "Button2", "Reindeksiraj baze", 20)
        Button7 = Gumb(GroupBox3, "Button7", "Uskladi baze s predlogo", 66)
        Button9 = Gumb(GroupBox3, "Button9", "Dodaj prispevke od minimalne plače", 112)
        GroupBox4 = Skupina(FlowLayoutPanel4, "GroupBox4", "Arhiviranje", 250, 160)
        Button5 = Gumb(GroupBox4, "Button5", "Arhiviraj baze (z GK)", 20)
        Button6 = Gumb(GroupBox4, "Button6", "Arhiviraj baze", 66)
        chkArhivLog = New CheckBox With {.Name = "chkArhivLog", .Text = "Tudi dnevniki sprememb", .Location = New Point(10, 116), .AutoSize = True}
        GroupBox4.Controls.Add(chkArhivLog)
        GroupBox7 = Skupina(FlowLayoutPanel4, "GroupBox7", "Posodobitve programa", 250, 160)
        Button1 = Gumb(GroupBox7, "Button1", "Preveri posodobitve", 20)
        ' The frequency comes from the user's ini (FTPTEST); the buttons only show it.
        RBftp1 = New RadioButton With {.Name = "RBftp1", .Text = "Preverjaj dnevno", .Location = New Point(10, 66), .AutoSize = True, .AutoCheck = False}
        Rbftp30 = New RadioButton With {.Name = "Rbftp30", .Text = "Preverjaj mesečno", .Location = New Point(10, 96), .AutoSize = True, .AutoCheck = False}
        RBftp0 = New RadioButton With {.Name = "RBftp0", .Text = "Ne preverjaj", .Location = New Point(10, 126), .AutoSize = True, .AutoCheck = False}
        GroupBox7.Controls.AddRange(New Control() {RBftp1, Rbftp30, RBftp0})
        FlowLayoutPanel4.SetFlowBreak(GroupBox7, True)
        GBlink = Skupina(FlowLayoutPanel4, "GBlink", "Povezave tabel baze OD", 770, 230)
        GBlink.Visible = False
        GBpartlink = Skupina(GBlink, "GBpartlink", "Partnerji", 750, 100)
        GBpartlink.Location = New Point(10, 20)
        Povezava(GBpartlink, LPartlink, PartLink, GumbpartShrani, GumbPartponastavi, "LPartlink", "PartLink", "GumbpartShrani", "GumbPartponastavi")
        GBWISLINK = Skupina(GBlink, "GBWISLINK", "Konti in nalogi (WIS)", 750, 100)
        GBWISLINK.Location = New Point(10, 124)
        Povezava(GBWISLINK, Lwislink, Wislink, GumbWisshrani, Gumbwisponastavi, "Lwislink", "Wislink", "GumbWisshrani", "Gumbwisponastavi")

        ' O programu
        GroupBox1 = Skupina(Oprogramu, "GroupBox1", "Program", 640, 180)
        GroupBox1.Location = New Point(12, 12)
        Lverzija = Oznaka(GroupBox1, "Lverzija", "", 10, 24, 600)
        Label3 = Oznaka(GroupBox1, "Label3", "Datum programa:", 10, 54, 130)
        Ldatumexe = Oznaka(GroupBox1, "Ldatumexe", "", 150, 54, 480)
        Label10 = Oznaka(GroupBox1, "Label10", "Baza:", 10, 84, 130)
        Akazalods = Oznaka(GroupBox1, "Akazalods", "", 150, 84, 480)
        Label2 = Oznaka(GroupBox1, "Label2", "Delovni imenik:", 10, 114, 130)
        Akazalodeldir = Oznaka(GroupBox1, "Akazalodeldir", "", 150, 114, 480)
        Label4 = Oznaka(GroupBox1, "Label4", "Izpisi:", 10, 144, 130)
        akazaloizpisi = Oznaka(GroupBox1, "akazaloizpisi", "", 150, 144, 480)
        GroupBox2 = Skupina(Oprogramu, "GroupBox2", "Registracija", 640, 160)
        GroupBox2.Location = New Point(12, 204)
        Label5 = Oznaka(GroupBox2, "Label5", "Serijska številka:", 10, 24, 130)
        Akazaloss = Oznaka(GroupBox2, "Akazaloss", "", 150, 24, 480)
        Label6 = Oznaka(GroupBox2, "Label6", "Registracijska koda:", 10, 54, 130)
        AkazaloRS = Oznaka(GroupBox2, "AkazaloRS", "", 150, 54, 480)
        Label7 = Oznaka(GroupBox2, "Label7", "Ključ:", 10, 84, 130)
        Akazalokljuc = Oznaka(GroupBox2, "Akazalokljuc", "", 150, 84, 480)
        gumbregistracija = Gumb(GroupBox2, "gumbregistracija", "Registracija", 110)

        AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(820, 540)
        Controls.Add(TabControl1)
        Controls.Add(Panel4)
        Controls.Add(MenuStrip1)
        MainMenuStrip = MenuStrip1
        Name = "Akazalo"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Plače"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Private Function Stran(ByVal tc As TabControl, ByVal ime As String, ByVal besedilo As String) As TabPage
        Stran = New TabPage With {.Name = ime, .Text = besedilo, .UseVisualStyleBackColor = True}
        tc.TabPages.Add(Stran)
    End Function

    Private Function Tok(ByVal stars As Control, ByVal ime As String) As FlowLayoutPanel
        Tok = New FlowLayoutPanel With {.Name = ime, .Dock = DockStyle.Fill, .AutoScroll = True, .Padding = New Padding(8)}
        stars.Controls.Add(Tok)
    End Function

    Private Function Skupina(ByVal stars As Control, ByVal ime As String, ByVal besedilo As String, ByVal w As Integer, ByVal h As Integer) As GroupBox
        Skupina = New GroupBox With {.Name = ime, .Text = besedilo, .Size = New Size(w, h)}
        stars.Controls.Add(Skupina)
    End Function

    ''' <summary>A button of the menu; top &gt;= 0 places it in a group box at that height.</summary>
    Private Function Gumb(ByVal stars As Control, ByVal ime As String, ByVal besedilo As String, Optional ByVal top As Integer = -1) As Button
        Gumb = New Button With {.Name = ime, .Text = besedilo, .Size = New Size(230, 40), .UseVisualStyleBackColor = True}
        If top >= 0 Then Gumb.Location = New Point(10, top)
        stars.Controls.Add(Gumb)
    End Function

    Private Function Oznaka(ByVal stars As Control, ByVal ime As String, ByVal besedilo As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer) As Label
        Oznaka = New Label With {.Name = ime, .Text = besedilo, .Location = New Point(x, y), .Size = New Size(w, 20)}
        stars.Controls.Add(Oznaka)
    End Function

    ''' <summary>One link box: the path in use (label), the stored link (text box), Shrani and Ponastavi.</summary>
    Private Sub Povezava(ByVal gb As GroupBox, ByRef pot As Label, ByRef link As TextBox, ByRef shrani As Button, ByRef ponastavi As Button,
                         ByVal ipot As String, ByVal ilink As String, ByVal ishrani As String, ByVal iponastavi As String)
        pot = Oznaka(gb, ipot, "", 10, 22, 730)
        link = New TextBox With {.Name = ilink, .Location = New Point(10, 46), .Size = New Size(730, 20)}
        gb.Controls.Add(link)
        shrani = New Button With {.Name = ishrani, .Text = "Shrani", .Location = New Point(10, 70), .Size = New Size(100, 26), .UseVisualStyleBackColor = True}
        ponastavi = New Button With {.Name = iponastavi, .Text = "Ponastavi", .Location = New Point(120, 70), .Size = New Size(100, 26), .UseVisualStyleBackColor = True}
        gb.Controls.AddRange(New Control() {shrani, ponastavi})
    End Sub
End Class
