<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sifzapSP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Kraj As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Pripravinaloge As System.Windows.Forms.Button
    Friend WithEvents Prikazinaloge As System.Windows.Forms.Button
    Friend WithEvents PripraviXML As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Knjizi As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Gumbini As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents prenesivirman As System.Windows.Forms.CheckBox
    Friend WithEvents kontoB1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents kontoD1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents kontoB2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents kontoD2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Zapri As System.Windows.Forms.Button
    Friend WithEvents TabelabindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButtonNapolni As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonPrispevki As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DGobracuni As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(True)
        Me.ToolStripButtonNapolni = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonPrispevki = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DGobracuni = New System.Windows.Forms.DataGridView
        Me.oznaka = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.priimek = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.osebnoime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ime = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Ulica = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Kraj = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.davcna = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.davcnazavezanec = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.razmerje = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.placnikjefirma = New System.Windows.Forms.CheckBox
        Me.tek_racun = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.bivalisce_ulica = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.bivalisce_kraj = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Datum = New CYTELIO.UCdate
        Me.Label13 = New System.Windows.Forms.Label
        Me.Datumizpl = New CYTELIO.UCdate
        Me.Label14 = New System.Windows.Forms.Label
        Me.mur = New CYTELIO.NumericTextbox
        Me.Label15 = New System.Windows.Forms.Label
        Me.murB = New CYTELIO.NumericTextbox
        Me.Label16 = New System.Windows.Forms.Label
        Me.murR = New CYTELIO.NumericTextbox
        Me.Label17 = New System.Windows.Forms.Label
        Me.MurO = New CYTELIO.NumericTextbox
        Me.Label18 = New System.Windows.Forms.Label
        Me.MurI = New CYTELIO.NumericTextbox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Kodanamena = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Pripravinaloge = New System.Windows.Forms.Button
        Me.Prikazinaloge = New System.Windows.Forms.Button
        Me.PripraviXML = New System.Windows.Forms.Button
        Me.Temelj = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Knjizi = New System.Windows.Forms.Button
        Me.iz_ini = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Gumbini = New System.Windows.Forms.Button
        Me.iz_firma = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.iz_imedat = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.potzatkdis = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.prenesivirman = New System.Windows.Forms.CheckBox
        Me.kontoB1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.kontoD1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.kontoB2 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.kontoD2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Shrani = New System.Windows.Forms.Button
        Me.Preklici = New System.Windows.Forms.Button
        Me.Zapri = New System.Windows.Forms.Button
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGobracuni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.TabelabindingNavigator.BindingSource = Me.TABELABindingSource
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripSeparator, Me.ToolStripButtonNapolni, Me.ToolStripButtonPrispevki, Me.ToolStripButtonZgodovina})
        Me.ToolStripButtonNapolni.Name = "ToolStripButtonNapolni"
        Me.ToolStripButtonNapolni.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonNapolni.Text = "Ponastavi prispevke"
        Me.ToolStripButtonPrispevki.Name = "ToolStripButtonPrispevki"
        Me.ToolStripButtonPrispevki.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonPrispevki.Text = "Prispevki ..."
        Me.ToolStripButtonZgodovina.Name = "ToolStripButtonZgodovina"
        Me.ToolStripButtonZgodovina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonZgodovina.Text = "Zgodovina"
        '
        'controls
        '
        Me.oznaka.Name = "oznaka"
        Me.oznaka.Location = New System.Drawing.Point(120, 12)
        Me.oznaka.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Oznaka"
        Me.priimek.Name = "priimek"
        Me.priimek.Location = New System.Drawing.Point(120, 38)
        Me.priimek.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Priimek"
        Me.osebnoime.Name = "osebnoime"
        Me.osebnoime.Location = New System.Drawing.Point(120, 64)
        Me.osebnoime.Size = New System.Drawing.Size(200, 20)
        Me.Label3.Location = New System.Drawing.Point(8, 67)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Ime"
        Me.ime.Name = "ime"
        Me.ime.Location = New System.Drawing.Point(120, 90)
        Me.ime.Size = New System.Drawing.Size(260, 20)
        Me.Label4.Location = New System.Drawing.Point(8, 93)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Firma"
        Me.Ulica.Name = "Ulica"
        Me.Ulica.Location = New System.Drawing.Point(120, 116)
        Me.Ulica.Size = New System.Drawing.Size(260, 20)
        Me.Label5.Location = New System.Drawing.Point(8, 119)
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Ulica"
        Me.Kraj.Name = "Kraj"
        Me.Kraj.Location = New System.Drawing.Point(120, 142)
        Me.Kraj.Size = New System.Drawing.Size(260, 20)
        Me.Label6.Location = New System.Drawing.Point(8, 145)
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Kraj"
        Me.davcna.Name = "davcna"
        Me.davcna.Location = New System.Drawing.Point(120, 168)
        Me.davcna.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Location = New System.Drawing.Point(8, 171)
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Davčna številka"
        Me.davcnazavezanec.Name = "davcnazavezanec"
        Me.davcnazavezanec.Location = New System.Drawing.Point(120, 194)
        Me.davcnazavezanec.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Location = New System.Drawing.Point(8, 197)
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Davčna zavezanca"
        Me.razmerje.Name = "razmerje"
        Me.razmerje.Location = New System.Drawing.Point(120, 220)
        Me.razmerje.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Location = New System.Drawing.Point(8, 223)
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Razmerje"
        Me.placnikjefirma.Name = "placnikjefirma"
        Me.placnikjefirma.Location = New System.Drawing.Point(200, 220)
        Me.placnikjefirma.Size = New System.Drawing.Size(180, 20)
        Me.placnikjefirma.Text = "Plačnik je firma"
        Me.tek_racun.Name = "tek_racun"
        Me.tek_racun.Location = New System.Drawing.Point(120, 246)
        Me.tek_racun.Size = New System.Drawing.Size(200, 20)
        Me.Label10.Location = New System.Drawing.Point(8, 249)
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Transakcijski račun"
        Me.bivalisce_ulica.Name = "bivalisce_ulica"
        Me.bivalisce_ulica.Location = New System.Drawing.Point(120, 272)
        Me.bivalisce_ulica.Size = New System.Drawing.Size(260, 20)
        Me.Label11.Location = New System.Drawing.Point(8, 275)
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Bivališče - ulica"
        Me.bivalisce_kraj.Name = "bivalisce_kraj"
        Me.bivalisce_kraj.Location = New System.Drawing.Point(120, 298)
        Me.bivalisce_kraj.Size = New System.Drawing.Size(260, 20)
        Me.Label12.Location = New System.Drawing.Point(8, 301)
        Me.Label12.AutoSize = True
        Me.Label12.Text = "Bivališče - kraj"
        Me.Datum.Name = "Datum"
        Me.Datum.Location = New System.Drawing.Point(120, 12)
        Me.Datum.Size = New System.Drawing.Size(110, 20)
        Me.Label13.Location = New System.Drawing.Point(8, 15)
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Datum obračuna"
        Me.Datumizpl.Name = "Datumizpl"
        Me.Datumizpl.Location = New System.Drawing.Point(120, 38)
        Me.Datumizpl.Size = New System.Drawing.Size(110, 20)
        Me.Label14.Location = New System.Drawing.Point(8, 41)
        Me.Label14.AutoSize = True
        Me.Label14.Text = "Datum plačila"
        Me.mur.Name = "mur"
        Me.mur.Location = New System.Drawing.Point(120, 64)
        Me.mur.Size = New System.Drawing.Size(80, 20)
        Me.Label15.Location = New System.Drawing.Point(8, 67)
        Me.Label15.AutoSize = True
        Me.Label15.Text = "Ure"
        Me.murB.Name = "murB"
        Me.murB.Location = New System.Drawing.Point(120, 90)
        Me.murB.Size = New System.Drawing.Size(80, 20)
        Me.Label16.Location = New System.Drawing.Point(8, 93)
        Me.Label16.AutoSize = True
        Me.Label16.Text = "Ure B"
        Me.murR.Name = "murR"
        Me.murR.Location = New System.Drawing.Point(120, 116)
        Me.murR.Size = New System.Drawing.Size(80, 20)
        Me.Label17.Location = New System.Drawing.Point(8, 119)
        Me.Label17.AutoSize = True
        Me.Label17.Text = "Ure R"
        Me.MurO.Name = "MurO"
        Me.MurO.Location = New System.Drawing.Point(120, 142)
        Me.MurO.Size = New System.Drawing.Size(80, 20)
        Me.Label18.Location = New System.Drawing.Point(8, 145)
        Me.Label18.AutoSize = True
        Me.Label18.Text = "Ure O"
        Me.MurI.Name = "MurI"
        Me.MurI.Location = New System.Drawing.Point(120, 168)
        Me.MurI.Size = New System.Drawing.Size(80, 20)
        Me.Label19.Location = New System.Drawing.Point(8, 171)
        Me.Label19.AutoSize = True
        Me.Label19.Text = "Ure I"
        Me.Kodanamena.Name = "Kodanamena"
        Me.Kodanamena.Location = New System.Drawing.Point(380, 12)
        Me.Kodanamena.Size = New System.Drawing.Size(60, 20)
        Me.Label20.Location = New System.Drawing.Point(270, 15)
        Me.Label20.AutoSize = True
        Me.Label20.Text = "Koda namena"
        Me.Pripravinaloge.Name = "Pripravinaloge"
        Me.Pripravinaloge.Location = New System.Drawing.Point(260, 38)
        Me.Pripravinaloge.Size = New System.Drawing.Size(180, 24)
        Me.Pripravinaloge.Text = "Pripravi naloge"
        Me.Prikazinaloge.Name = "Prikazinaloge"
        Me.Prikazinaloge.Location = New System.Drawing.Point(260, 64)
        Me.Prikazinaloge.Size = New System.Drawing.Size(180, 24)
        Me.Prikazinaloge.Text = "Prikaži naloge"
        Me.PripraviXML.Name = "PripraviXML"
        Me.PripraviXML.Location = New System.Drawing.Point(260, 90)
        Me.PripraviXML.Size = New System.Drawing.Size(180, 24)
        Me.PripraviXML.Text = "Obrazec / XML"
        Me.Temelj.Name = "Temelj"
        Me.Temelj.Location = New System.Drawing.Point(380, 116)
        Me.Temelj.Size = New System.Drawing.Size(60, 20)
        Me.Label21.Location = New System.Drawing.Point(270, 119)
        Me.Label21.AutoSize = True
        Me.Label21.Text = "Temeljnica"
        Me.Knjizi.Name = "Knjizi"
        Me.Knjizi.Location = New System.Drawing.Point(260, 142)
        Me.Knjizi.Size = New System.Drawing.Size(180, 24)
        Me.Knjizi.Text = "Knjiži v glavno knjigo"
        Me.iz_ini.Name = "iz_ini"
        Me.iz_ini.Location = New System.Drawing.Point(120, 12)
        Me.iz_ini.Size = New System.Drawing.Size(300, 20)
        Me.Label22.Location = New System.Drawing.Point(8, 15)
        Me.Label22.AutoSize = True
        Me.Label22.Text = "INI datoteka"
        Me.Gumbini.Name = "Gumbini"
        Me.Gumbini.Location = New System.Drawing.Point(425, 11)
        Me.Gumbini.Size = New System.Drawing.Size(30, 24)
        Me.Gumbini.Text = "..."
        Me.iz_firma.Name = "iz_firma"
        Me.iz_firma.Location = New System.Drawing.Point(120, 38)
        Me.iz_firma.Size = New System.Drawing.Size(300, 20)
        Me.Label23.Location = New System.Drawing.Point(8, 41)
        Me.Label23.AutoSize = True
        Me.Label23.Text = "Podjetje"
        Me.iz_imedat.Name = "iz_imedat"
        Me.iz_imedat.Location = New System.Drawing.Point(120, 64)
        Me.iz_imedat.Size = New System.Drawing.Size(300, 20)
        Me.Label24.Location = New System.Drawing.Point(8, 67)
        Me.Label24.AutoSize = True
        Me.Label24.Text = "Pot do GK"
        Me.potzatkdis.Name = "potzatkdis"
        Me.potzatkdis.Location = New System.Drawing.Point(120, 90)
        Me.potzatkdis.Size = New System.Drawing.Size(300, 20)
        Me.Label25.Location = New System.Drawing.Point(8, 93)
        Me.Label25.AutoSize = True
        Me.Label25.Text = "Datoteka TKDIS"
        Me.prenesivirman.Name = "prenesivirman"
        Me.prenesivirman.Location = New System.Drawing.Point(120, 116)
        Me.prenesivirman.Size = New System.Drawing.Size(300, 20)
        Me.prenesivirman.Text = "Nalogi v glavni knjigi zasebnika"
        Me.kontoB1.Name = "kontoB1"
        Me.kontoB1.Location = New System.Drawing.Point(120, 142)
        Me.kontoB1.Size = New System.Drawing.Size(100, 20)
        Me.Label26.Location = New System.Drawing.Point(8, 145)
        Me.Label26.AutoSize = True
        Me.Label26.Text = "Konto B1"
        Me.kontoD1.Name = "kontoD1"
        Me.kontoD1.Location = New System.Drawing.Point(320, 142)
        Me.kontoD1.Size = New System.Drawing.Size(100, 20)
        Me.Label27.Location = New System.Drawing.Point(210, 145)
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Konto D1"
        Me.kontoB2.Name = "kontoB2"
        Me.kontoB2.Location = New System.Drawing.Point(120, 168)
        Me.kontoB2.Size = New System.Drawing.Size(100, 20)
        Me.Label28.Location = New System.Drawing.Point(8, 171)
        Me.Label28.AutoSize = True
        Me.Label28.Text = "Konto B2"
        Me.kontoD2.Name = "kontoD2"
        Me.kontoD2.Location = New System.Drawing.Point(320, 168)
        Me.kontoD2.Size = New System.Drawing.Size(100, 20)
        Me.Label29.Location = New System.Drawing.Point(210, 171)
        Me.Label29.AutoSize = True
        Me.Label29.Text = "Konto D2"
        Me.Shrani.Name = "Shrani"
        Me.Shrani.Location = New System.Drawing.Point(12, 8)
        Me.Shrani.Size = New System.Drawing.Size(90, 24)
        Me.Shrani.Text = "Shrani"
        Me.Preklici.Name = "Preklici"
        Me.Preklici.Location = New System.Drawing.Point(108, 8)
        Me.Preklici.Size = New System.Drawing.Size(90, 24)
        Me.Preklici.Text = "Prekliči"
        Me.Zapri.Name = "Zapri"
        Me.Zapri.Location = New System.Drawing.Point(204, 8)
        Me.Zapri.Size = New System.Drawing.Size(90, 24)
        Me.Zapri.Text = "Zapri"
        Me.razmerje.Items.AddRange(New Object() {"Z", "L"})
        Me.DGobracuni.Name = "DGobracuni"
        Me.DGobracuni.Location = New System.Drawing.Point(8, 200)
        Me.DGobracuni.Size = New System.Drawing.Size(680, 150)
        Me.DGobracuni.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGobracuni.ReadOnly = True
        Me.DGobracuni.AllowUserToAddRows = False
        Me.DGobracuni.AllowUserToDeleteRows = False
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Zasebnik"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.oznaka, Me.Label2, Me.priimek, Me.Label3, Me.osebnoime, Me.Label4, Me.ime, Me.Label5, Me.Ulica, Me.Label6, Me.Kraj, Me.Label7, Me.davcna, Me.Label8, Me.davcnazavezanec, Me.Label9, Me.razmerje, Me.placnikjefirma, Me.Label10, Me.tek_racun, Me.Label11, Me.bivalisce_ulica, Me.Label12, Me.bivalisce_kraj})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Obračun prispevkov"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.Datum, Me.Label14, Me.Datumizpl, Me.Label15, Me.mur, Me.Label16, Me.murB, Me.Label17, Me.murR, Me.Label18, Me.MurO, Me.Label19, Me.MurI, Me.Label20, Me.Kodanamena, Me.Pripravinaloge, Me.Prikazinaloge, Me.PripraviXML, Me.Label21, Me.Temelj, Me.Knjizi, Me.DGobracuni})
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Povezava z glavno knjigo"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label22, Me.iz_ini, Me.Gumbini, Me.Label23, Me.iz_firma, Me.Label24, Me.iz_imedat, Me.Label25, Me.potzatkdis, Me.prenesivirman, Me.Label26, Me.kontoB1, Me.Label27, Me.kontoD1, Me.Label28, Me.kontoB2, Me.Label29, Me.kontoD2})
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Height = 40
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Shrani, Me.Preklici, Me.Zapri})
        '
        'sifzapSP
        '
        Me.ClientSize = New System.Drawing.Size(720, 460)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TabelabindingNavigator)
        Me.Name = "sifzapSP"
        Me.Text = "Zasebniki - prispevki"
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGobracuni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
