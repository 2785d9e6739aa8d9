Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'POZOR: Naslednja postopkovna klica je potrebna za oblikovalnik obrazcev
    'Uporabite lahko Oblikovalnik obrazcev za spreminjanje.  
    'Ne spreminjajte je s pomočjo urejevalnika kode.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IzpisiOD))
        Me.TabIzpisi = New System.Windows.Forms.TabControl
        Me.TabPageizplacilne = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ChkVsaneobdavcena = New System.Windows.Forms.CheckBox
        Me.GroupBoxJS = New System.Windows.Forms.GroupBox
        Me.chkobrazec = New System.Windows.Forms.CheckBox
        Me.Label142 = New System.Windows.Forms.Label
        Me.XMLOznaka = New System.Windows.Forms.TextBox
        Me.ButtonISPAP = New System.Windows.Forms.Button
        Me.GroupBox125 = New System.Windows.Forms.GroupBox
        Me.RadioButtonPodpisne = New System.Windows.Forms.RadioButton
        Me.RadioButtonIzplacilne = New System.Windows.Forms.RadioButton
        Me.GroupBoxObdobjeStroski = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBoxkontoStroski = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBoxStrmStroski = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBoxSortKnjizbStroski = New System.Windows.Forms.GroupBox
        Me.SortStrmStevilka = New System.Windows.Forms.RadioButton
        Me.SortStrmPriimek = New System.Windows.Forms.RadioButton
        Me.CheckBoxPadajoce = New System.Windows.Forms.CheckBox
        Me.SortStevilka = New System.Windows.Forms.RadioButton
        Me.SortPriimek = New System.Windows.Forms.RadioButton
        Me.TabPageZbir = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox148 = New System.Windows.Forms.GroupBox
        Me.CheckBoxAktivni = New System.Windows.Forms.CheckBox
        Me.GroupBox126 = New System.Windows.Forms.GroupBox
        Me.RadioButtonPrispevki = New System.Windows.Forms.RadioButton
        Me.RadioButtonPrijave = New System.Windows.Forms.RadioButton
        Me.RadioButtonDOD = New System.Windows.Forms.RadioButton
        Me.RadioButtonstroskidela = New System.Windows.Forms.RadioButton
        Me.RadioButtonDPZ = New System.Windows.Forms.RadioButton
        Me.RadioButtonVppozaposlenih = New System.Windows.Forms.RadioButton
        Me.RadioButtonRefundacije = New System.Windows.Forms.RadioButton
        Me.RadioButtonZbirni = New System.Windows.Forms.RadioButton
        Me.RadioButtonSeznam = New System.Windows.Forms.RadioButton
        Me.RadioButtonRekapitulacija = New System.Windows.Forms.RadioButton
        Me.GroupBox122 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox123 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox124 = New System.Windows.Forms.GroupBox
        Me.SortStrmStevilkaZbir = New System.Windows.Forms.RadioButton
        Me.SortStrmPriimekZbir = New System.Windows.Forms.RadioButton
        Me.CheckBoxPadajoceZbir = New System.Windows.Forms.CheckBox
        Me.SortStevilkaZbir = New System.Windows.Forms.RadioButton
        Me.SortPriimekZbir = New System.Windows.Forms.RadioButton
        Me.GroupBoxobdobje = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBoxNasvojostran = New System.Windows.Forms.GroupBox
        Me.CheckBoxNasvojostran = New System.Windows.Forms.CheckBox
        Me.TabPageREK = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.CheckIzkljuciDodatkeREK = New System.Windows.Forms.CheckBox
        Me.GroupBox149 = New System.Windows.Forms.GroupBox
        Me.chkanalitika = New System.Windows.Forms.RadioButton
        Me.chkrek = New System.Windows.Forms.RadioButton
        Me.GroupBox132 = New System.Windows.Forms.GroupBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.GroupBox131 = New System.Windows.Forms.GroupBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.VD = New System.Windows.Forms.ComboBox
        Me.XMLTip = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.XMLVdok = New System.Windows.Forms.TextBox
        Me.GumbPripraviXMLREK = New System.Windows.Forms.Button
        Me.GroupBox127 = New System.Windows.Forms.GroupBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.GroupBox128 = New System.Windows.Forms.GroupBox
        Me.ChkRekZbir = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox129 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox130 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPageAjpes = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox174 = New System.Windows.Forms.GroupBox
        Me.ChkAjpesZbir = New System.Windows.Forms.CheckBox
        Me.GroupBox159 = New System.Windows.Forms.GroupBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.GroupBox138 = New System.Windows.Forms.GroupBox
        Me.ChkPod = New System.Windows.Forms.CheckBox
        Me.ButtonAjpesXML = New System.Windows.Forms.Button
        Me.GroupBox137 = New System.Windows.Forms.GroupBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.GroupBox133 = New System.Windows.Forms.GroupBox
        Me.RadioButton4L = New System.Windows.Forms.RadioButton
        Me.RadioButtonRegres = New System.Windows.Forms.RadioButton
        Me.RadioButtonIzredna = New System.Windows.Forms.RadioButton
        Me.RadioButtonZaostala = New System.Windows.Forms.RadioButton
        Me.RadioButtonPlaca = New System.Windows.Forms.RadioButton
        Me.GroupBox134 = New System.Windows.Forms.GroupBox
        Me.RegresPoIzplacilu = New System.Windows.Forms.CheckBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.GroupBox135 = New System.Windows.Forms.GroupBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.GroupBox136 = New System.Windows.Forms.GroupBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.TabPagePriprava = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox140 = New System.Windows.Forms.GroupBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.ButtonNastavitve = New System.Windows.Forms.Button
        Me.GroupBox145 = New System.Windows.Forms.GroupBox
        Me.ChkMaterialni = New System.Windows.Forms.CheckBox
        Me.ChkNeto = New System.Windows.Forms.CheckBox
        Me.GroupBox142 = New System.Windows.Forms.GroupBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.GroupBox143 = New System.Windows.Forms.GroupBox
        Me.Checkomejitev = New System.Windows.Forms.CheckBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Placilninalogi = New System.Windows.Forms.TabPage
        Me.PanelVirmani = New System.Windows.Forms.Panel
        Me.Label99 = New System.Windows.Forms.Label
        Me.TabTemeljnica = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ButtonPrispevki = New System.Windows.Forms.Button
        Me.nastavitveprenosaGK = New System.Windows.Forms.Button
        Me.GroupBox150 = New System.Windows.Forms.GroupBox
        Me.VPsorazmerno = New System.Windows.Forms.CheckBox
        Me.dodatkisorazmerno = New System.Windows.Forms.CheckBox
        Me.prispevkisorazmerno = New System.Windows.Forms.CheckBox
        Me.GroupBox146 = New System.Windows.Forms.GroupBox
        Me.RadioButtonIzravnava = New System.Windows.Forms.RadioButton
        Me.RadioButtonPokojninsko = New System.Windows.Forms.RadioButton
        Me.RadioButtonPlace = New System.Windows.Forms.RadioButton
        Me.GroupBox141 = New System.Windows.Forms.GroupBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.temeljnica = New System.Windows.Forms.TextBox
        Me.PrenesivGK = New System.Windows.Forms.Button
        Me.GroupBox144 = New System.Windows.Forms.GroupBox
        Me.Podelavcih = New System.Windows.Forms.CheckBox
        Me.Postrm = New System.Windows.Forms.CheckBox
        Me.GroupBox147 = New System.Windows.Forms.GroupBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.TabBanke = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.GroupBox165 = New System.Windows.Forms.GroupBox
        Me.mopr = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Ime = New System.Windows.Forms.TextBox
        Me.GroupBox158 = New System.Windows.Forms.GroupBox
        Me.RadioButtonIzpisodtegljajev = New System.Windows.Forms.RadioButton
        Me.RadioButtonSeznamPrejemkov = New System.Windows.Forms.RadioButton
        Me.GroupBox157 = New System.Windows.Forms.GroupBox
        Me.IzpisPrispevkov = New System.Windows.Forms.CheckBox
        Me.GroupBox160 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.RBISO = New System.Windows.Forms.RadioButton
        Me.RBxml = New System.Windows.Forms.RadioButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.Izpisodtegljajev = New System.Windows.Forms.CheckBox
        Me.Stevilkapaketa = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.ButtonpripraviBankart = New System.Windows.Forms.Button
        Me.GroupBox154 = New System.Windows.Forms.GroupBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.GroupBox155 = New System.Windows.Forms.GroupBox
        Me.CheckBoxBankematerialni = New System.Windows.Forms.CheckBox
        Me.CheckBoxbankeneto = New System.Windows.Forms.CheckBox
        Me.GroupBox156 = New System.Windows.Forms.GroupBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.TabPageM4 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.GroupBox161 = New System.Windows.Forms.GroupBox
        Me.GroupBox162 = New System.Windows.Forms.GroupBox
        Me.GumbPripravipodatkeM4 = New System.Windows.Forms.Button
        Me.RegstevM4 = New System.Windows.Forms.TextBox
        Me.ChkRegstevM4 = New System.Windows.Forms.CheckBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.GroupBox163 = New System.Windows.Forms.GroupBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.GroupBox164 = New System.Windows.Forms.GroupBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.GroupBox166 = New System.Windows.Forms.GroupBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.TabPageDohodnina = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.ButtonPregledDPZ = New System.Windows.Forms.Button
        Me.ButtonPregledDOH = New System.Windows.Forms.Button
        Me.ButtonPripravaDPZ = New System.Windows.Forms.Button
        Me.ButtonVzdrzevani = New System.Windows.Forms.Button
        Me.ButtonPripravaDOH = New System.Windows.Forms.Button
        Me.GroupBox176 = New System.Windows.Forms.GroupBox
        Me.TabPageDPZ = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GroupBox175 = New System.Windows.Forms.GroupBox
        Me.StevilkapaketaDPZ = New System.Windows.Forms.TextBox
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label164 = New System.Windows.Forms.Label
        Me.imeDPZ = New System.Windows.Forms.TextBox
        Me.gumbpripraviDPZ = New System.Windows.Forms.Button
        Me.GroupBox178 = New System.Windows.Forms.GroupBox
        Me.Label167 = New System.Windows.Forms.Label
        Me.Label168 = New System.Windows.Forms.Label
        Me.GumbVredu = New System.Windows.Forms.Button
        Me.GumbPreklici = New System.Windows.Forms.Button
        Me.PanelGumbi = New System.Windows.Forms.Panel
        Me.PanelTab = New System.Windows.Forms.Panel
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.RadioButton30 = New System.Windows.Forms.RadioButton
        Me.RadioButton31 = New System.Windows.Forms.RadioButton
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.RadioButton32 = New System.Windows.Forms.RadioButton
        Me.RadioButton33 = New System.Windows.Forms.RadioButton
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.RadioButton34 = New System.Windows.Forms.RadioButton
        Me.RadioButton35 = New System.Windows.Forms.RadioButton
        Me.GroupBox36 = New System.Windows.Forms.GroupBox
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.GroupBox38 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox39 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.GroupBox40 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox41 = New System.Windows.Forms.GroupBox
        Me.RadioButton36 = New System.Windows.Forms.RadioButton
        Me.RadioButton37 = New System.Windows.Forms.RadioButton
        Me.RadioButton38 = New System.Windows.Forms.RadioButton
        Me.GroupBox42 = New System.Windows.Forms.GroupBox
        Me.GroupBox43 = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox44 = New System.Windows.Forms.GroupBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox45 = New System.Windows.Forms.GroupBox
        Me.RadioButton39 = New System.Windows.Forms.RadioButton
        Me.RadioButton40 = New System.Windows.Forms.RadioButton
        Me.GroupBox46 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox47 = New System.Windows.Forms.GroupBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.RadioButton41 = New System.Windows.Forms.RadioButton
        Me.RadioButton42 = New System.Windows.Forms.RadioButton
        Me.GroupBox48 = New System.Windows.Forms.GroupBox
        Me.RadioButton43 = New System.Windows.Forms.RadioButton
        Me.RadioButton44 = New System.Windows.Forms.RadioButton
        Me.GroupBox49 = New System.Windows.Forms.GroupBox
        Me.GroupBox50 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.GroupBox51 = New System.Windows.Forms.GroupBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox52 = New System.Windows.Forms.GroupBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.GroupBox53 = New System.Windows.Forms.GroupBox
        Me.RadioButton45 = New System.Windows.Forms.RadioButton
        Me.RadioButton46 = New System.Windows.Forms.RadioButton
        Me.RadioButton47 = New System.Windows.Forms.RadioButton
        Me.RadioButton48 = New System.Windows.Forms.RadioButton
        Me.GroupBox54 = New System.Windows.Forms.GroupBox
        Me.RadioButton49 = New System.Windows.Forms.RadioButton
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.RadioButton50 = New System.Windows.Forms.RadioButton
        Me.RadioButton51 = New System.Windows.Forms.RadioButton
        Me.GroupBox55 = New System.Windows.Forms.GroupBox
        Me.RadioButton52 = New System.Windows.Forms.RadioButton
        Me.RadioButton53 = New System.Windows.Forms.RadioButton
        Me.GroupBox56 = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.GroupBox57 = New System.Windows.Forms.GroupBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.GroupBox58 = New System.Windows.Forms.GroupBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.GroupBox59 = New System.Windows.Forms.GroupBox
        Me.RadioButton54 = New System.Windows.Forms.RadioButton
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.RadioButton55 = New System.Windows.Forms.RadioButton
        Me.RadioButton56 = New System.Windows.Forms.RadioButton
        Me.GroupBox60 = New System.Windows.Forms.GroupBox
        Me.RadioButton57 = New System.Windows.Forms.RadioButton
        Me.RadioButton58 = New System.Windows.Forms.RadioButton
        Me.GroupBox61 = New System.Windows.Forms.GroupBox
        Me.GroupBox62 = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox63 = New System.Windows.Forms.GroupBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.GroupBox64 = New System.Windows.Forms.GroupBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.RadioButton59 = New System.Windows.Forms.RadioButton
        Me.RadioButton60 = New System.Windows.Forms.RadioButton
        Me.GroupBox65 = New System.Windows.Forms.GroupBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.RadioButton61 = New System.Windows.Forms.RadioButton
        Me.RadioButton62 = New System.Windows.Forms.RadioButton
        Me.GroupBox66 = New System.Windows.Forms.GroupBox
        Me.RadioButton63 = New System.Windows.Forms.RadioButton
        Me.RadioButton64 = New System.Windows.Forms.RadioButton
        Me.GroupBox67 = New System.Windows.Forms.GroupBox
        Me.GroupBox68 = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.GroupBox69 = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.GroupBox70 = New System.Windows.Forms.GroupBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.GroupBox71 = New System.Windows.Forms.GroupBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.RadioButton65 = New System.Windows.Forms.RadioButton
        Me.RadioButton66 = New System.Windows.Forms.RadioButton
        Me.GroupBox72 = New System.Windows.Forms.GroupBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.RadioButton67 = New System.Windows.Forms.RadioButton
        Me.RadioButton68 = New System.Windows.Forms.RadioButton
        Me.GroupBox73 = New System.Windows.Forms.GroupBox
        Me.RadioButton69 = New System.Windows.Forms.RadioButton
        Me.RadioButton70 = New System.Windows.Forms.RadioButton
        Me.GroupBox74 = New System.Windows.Forms.GroupBox
        Me.GroupBox75 = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.GroupBox76 = New System.Windows.Forms.GroupBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.GroupBox77 = New System.Windows.Forms.GroupBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.GroupBox78 = New System.Windows.Forms.GroupBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.RadioButton71 = New System.Windows.Forms.RadioButton
        Me.RadioButton72 = New System.Windows.Forms.RadioButton
        Me.GroupBox79 = New System.Windows.Forms.GroupBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.RadioButton73 = New System.Windows.Forms.RadioButton
        Me.RadioButton74 = New System.Windows.Forms.RadioButton
        Me.GroupBox80 = New System.Windows.Forms.GroupBox
        Me.RadioButton75 = New System.Windows.Forms.RadioButton
        Me.RadioButton76 = New System.Windows.Forms.RadioButton
        Me.GroupBox81 = New System.Windows.Forms.GroupBox
        Me.GroupBox82 = New System.Windows.Forms.GroupBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.GroupBox83 = New System.Windows.Forms.GroupBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.GroupBox84 = New System.Windows.Forms.GroupBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.GroupBox85 = New System.Windows.Forms.GroupBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.RadioButton77 = New System.Windows.Forms.RadioButton
        Me.RadioButton78 = New System.Windows.Forms.RadioButton
        Me.GroupBox86 = New System.Windows.Forms.GroupBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.RadioButton79 = New System.Windows.Forms.RadioButton
        Me.RadioButton80 = New System.Windows.Forms.RadioButton
        Me.GroupBox87 = New System.Windows.Forms.GroupBox
        Me.RadioButton81 = New System.Windows.Forms.RadioButton
        Me.RadioButton82 = New System.Windows.Forms.RadioButton
        Me.GroupBox88 = New System.Windows.Forms.GroupBox
        Me.GroupBox89 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.GroupBox90 = New System.Windows.Forms.GroupBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox91 = New System.Windows.Forms.GroupBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.GroupBox92 = New System.Windows.Forms.GroupBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.RadioButton83 = New System.Windows.Forms.RadioButton
        Me.RadioButton84 = New System.Windows.Forms.RadioButton
        Me.GroupBox93 = New System.Windows.Forms.GroupBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.RadioButton85 = New System.Windows.Forms.RadioButton
        Me.RadioButton86 = New System.Windows.Forms.RadioButton
        Me.GroupBox94 = New System.Windows.Forms.GroupBox
        Me.RadioButton87 = New System.Windows.Forms.RadioButton
        Me.RadioButton88 = New System.Windows.Forms.RadioButton
        Me.GroupBox95 = New System.Windows.Forms.GroupBox
        Me.GroupBox96 = New System.Windows.Forms.GroupBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.GroupBox97 = New System.Windows.Forms.GroupBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox98 = New System.Windows.Forms.GroupBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.GroupBox99 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.GroupBox100 = New System.Windows.Forms.GroupBox
        Me.RadioButton89 = New System.Windows.Forms.RadioButton
        Me.RadioButton90 = New System.Windows.Forms.RadioButton
        Me.RadioButton91 = New System.Windows.Forms.RadioButton
        Me.GroupBox101 = New System.Windows.Forms.GroupBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.GroupBox104 = New System.Windows.Forms.GroupBox
        Me.RadioButton92 = New System.Windows.Forms.RadioButton
        Me.RadioButton93 = New System.Windows.Forms.RadioButton
        Me.GroupBox105 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.GroupBox106 = New System.Windows.Forms.GroupBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.RadioButton94 = New System.Windows.Forms.RadioButton
        Me.RadioButton95 = New System.Windows.Forms.RadioButton
        Me.GroupBox107 = New System.Windows.Forms.GroupBox
        Me.RadioButton96 = New System.Windows.Forms.RadioButton
        Me.RadioButton97 = New System.Windows.Forms.RadioButton
        Me.GroupBox108 = New System.Windows.Forms.GroupBox
        Me.GroupBox109 = New System.Windows.Forms.GroupBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.GroupBox110 = New System.Windows.Forms.GroupBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.GroupBox111 = New System.Windows.Forms.GroupBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.GroupBox112 = New System.Windows.Forms.GroupBox
        Me.RadioButton98 = New System.Windows.Forms.RadioButton
        Me.RadioButton99 = New System.Windows.Forms.RadioButton
        Me.RadioButton100 = New System.Windows.Forms.RadioButton
        Me.RadioButton101 = New System.Windows.Forms.RadioButton
        Me.GroupBox113 = New System.Windows.Forms.GroupBox
        Me.RadioButton102 = New System.Windows.Forms.RadioButton
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.RadioButton103 = New System.Windows.Forms.RadioButton
        Me.RadioButton104 = New System.Windows.Forms.RadioButton
        Me.GroupBox114 = New System.Windows.Forms.GroupBox
        Me.RadioButton105 = New System.Windows.Forms.RadioButton
        Me.RadioButton106 = New System.Windows.Forms.RadioButton
        Me.GroupBox115 = New System.Windows.Forms.GroupBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.GroupBox116 = New System.Windows.Forms.GroupBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.GroupBox117 = New System.Windows.Forms.GroupBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.GroupBox118 = New System.Windows.Forms.GroupBox
        Me.RadioButton107 = New System.Windows.Forms.RadioButton
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.RadioButton108 = New System.Windows.Forms.RadioButton
        Me.RadioButton109 = New System.Windows.Forms.RadioButton
        Me.GroupBox119 = New System.Windows.Forms.GroupBox
        Me.RadioButton110 = New System.Windows.Forms.RadioButton
        Me.RadioButton111 = New System.Windows.Forms.RadioButton
        Me.GroupBox120 = New System.Windows.Forms.GroupBox
        Me.GroupBox121 = New System.Windows.Forms.GroupBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.GroupBox139 = New System.Windows.Forms.GroupBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox151 = New System.Windows.Forms.GroupBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.GroupBox152 = New System.Windows.Forms.GroupBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.GroupBox153 = New System.Windows.Forms.GroupBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.GroupBox167 = New System.Windows.Forms.GroupBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox168 = New System.Windows.Forms.GroupBox
        Me.RadioButton112 = New System.Windows.Forms.RadioButton
        Me.RadioButton113 = New System.Windows.Forms.RadioButton
        Me.GroupBox169 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox170 = New System.Windows.Forms.GroupBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.GroupBox171 = New System.Windows.Forms.GroupBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.GroupBox172 = New System.Windows.Forms.GroupBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.Label160 = New System.Windows.Forms.Label
        Me.UCDatumizpl = New UCdate
        Me.UCDatumOd = New UCdate
        Me.Zap1 = New DGcombo
        Me.Zap0 = New DGcombo
        Me.DGStrmDo = New DGcombo
        Me.DGStrmOd = New DGcombo
        Me.DGPRISP = New DGcombobox
        Me.DGVP = New DGcombobox
        Me.Zap1Zbir = New DGcombo
        Me.Zap0Zbir = New DGcombo
        Me.StrmDoZbir = New DGcombo
        Me.StrmodZbir = New DGcombo
        Me.UCDatumdoZbir = New UCdate
        Me.UCDatumodZbir = New UCdate
        Me.placilo = New NumericTextbox
        Me.Procentprispevkov = New NumericTextbox
        Me.Izplacilo = New NumericTextbox
        Me.Datumdorek = New UCdate
        Me.datumodRek = New UCdate
        Me.UCdateRekp = New UCdate
        Me.UCdateReki = New UCdate
        Me.UCdateReko = New UCdate
        Me.Zap1rek = New DGcombo
        Me.Zap0Rek = New DGcombo
        Me.StrmDoRek = New DGcombo
        Me.StrmOdRek = New DGcombo
        Me.zapizplacila = New NumericTextbox
        Me.skupstdeli = New NumericTextbox
        Me.Skupstdelk = New NumericTextbox
        Me.znesekreg = New NumericTextbox
        Me.Stdel = New NumericTextbox
        Me.Stur = New NumericTextbox
        Me.minznesek = New NumericTextbox
        Me.UCdateAjpesI = New UCdate
        Me.UCdateAjpesO = New UCdate
        Me.Zap1Ajpes = New DGcombo
        Me.Zap0Ajpes = New DGcombo
        Me.StrmDoAjpes = New DGcombo
        Me.StrmOdAjpes = New DGcombo
        Me.BankaVirmando = New DGcombo
        Me.BankaVirmanod = New DGcombo
        Me.UCdateVirmanP = New UCdate
        Me.UCdateVirmani = New UCdate
        Me.UCdateVirmano = New UCdate
        Me.ZapVirman1 = New DGcombo
        Me.ZapVirman0 = New DGcombo
        Me.Datumk = New UCdate
        Me.UCdateTemeljnicao = New UCdate
        Me.BankaDo = New DGcombo
        Me.BankaOd = New DGcombo
        Me.UCdateBankeI = New UCdate
        Me.UCdateBankeO = New UCdate
        Me.EnotaM4 = New DGcombo
        Me.LetniskladM4 = New NumericTextbox
        Me.UrnatedenM4 = New NumericTextbox
        Me.Zap1M4 = New DGcombo
        Me.Zap0M4 = New DGcombo
        Me.StrmDoM4 = New DGcombo
        Me.StrmOdM4 = New DGcombo
        Me.UCdatumDoM4 = New UCdate
        Me.UCdatumOdM4 = New UCdate
        Me.Leto = New NumericTextbox
        Me.UCdatumiDPZ = New UCdate
        Me.UCdatumoDPZ = New UCdate
        Me.DGcombo1 = New DGcombo
        Me.DGcombo2 = New DGcombo
        Me.DGcombo3 = New DGcombo
        Me.UCdate1 = New UCdate
        Me.UCdate2 = New UCdate
        Me.UCdate3 = New UCdate
        Me.UCdate4 = New UCdate
        Me.DGcombo4 = New DGcombo
        Me.DGcombo5 = New DGcombo
        Me.DGcombo6 = New DGcombo
        Me.UCdate5 = New UCdate
        Me.UCdate6 = New UCdate
        Me.UCdate7 = New UCdate
        Me.DGcombo7 = New DGcombo
        Me.DGcombo8 = New DGcombo
        Me.DGcombo9 = New DGcombo
        Me.UCdate8 = New UCdate
        Me.UCdate9 = New UCdate
        Me.DGcombo10 = New DGcombo
        Me.DGcombo11 = New DGcombo
        Me.UCdate10 = New UCdate
        Me.UCdate11 = New UCdate
        Me.DGcombo12 = New DGcombo
        Me.DGcombo13 = New DGcombo
        Me.DGcombo14 = New DGcombo
        Me.DGcombo15 = New DGcombo
        Me.DGcombo16 = New DGcombo
        Me.DGcombo17 = New DGcombo
        Me.DGcombo18 = New DGcombo
        Me.UCdate12 = New UCdate
        Me.UCdate13 = New UCdate
        Me.UCdate14 = New UCdate
        Me.UCdate15 = New UCdate
        Me.DGcombo19 = New DGcombo
        Me.DGcombo20 = New DGcombo
        Me.DGcombo21 = New DGcombo
        Me.UCdate16 = New UCdate
        Me.UCdate17 = New UCdate
        Me.UCdate18 = New UCdate
        Me.DGcombo22 = New DGcombo
        Me.DGcombo23 = New DGcombo
        Me.DGcombo24 = New DGcombo
        Me.UCdate19 = New UCdate
        Me.UCdate20 = New UCdate
        Me.DGcombo25 = New DGcombo
        Me.DGcombo26 = New DGcombo
        Me.UCdate21 = New UCdate
        Me.UCdate22 = New UCdate
        Me.DGcombo27 = New DGcombo
        Me.DGcombo28 = New DGcombo
        Me.DGcombo29 = New DGcombo
        Me.DGcombo30 = New DGcombo
        Me.DGcombo31 = New DGcombo
        Me.DGcombo32 = New DGcombo
        Me.DGcombo33 = New DGcombo
        Me.UCdate23 = New UCdate
        Me.UCdate24 = New UCdate
        Me.DGcombo34 = New DGcombo
        Me.DGcombo35 = New DGcombo
        Me.DGcombo36 = New DGcombo
        Me.UCdate25 = New UCdate
        Me.UCdate26 = New UCdate
        Me.DGcombo37 = New DGcombo
        Me.DGcombo38 = New DGcombo
        Me.DGcombo39 = New DGcombo
        Me.UCdate27 = New UCdate
        Me.UCdate28 = New UCdate
        Me.DGcombo40 = New DGcombo
        Me.DGcombo41 = New DGcombo
        Me.DGcombo42 = New DGcombo
        Me.UCdate29 = New UCdate
        Me.UCdate30 = New UCdate
        Me.DGcombo43 = New DGcombo
        Me.DGcombo44 = New DGcombo
        Me.DGcombo45 = New DGcombo
        Me.UCdate31 = New UCdate
        Me.UCdate32 = New UCdate
        Me.UCdate33 = New UCdate
        Me.UCdate34 = New UCdate
        Me.DGcombo46 = New DGcombo
        Me.DGcombo47 = New DGcombo
        Me.DGcombo48 = New DGcombo
        Me.UCdate35 = New UCdate
        Me.UCdate36 = New UCdate
        Me.UCdate37 = New UCdate
        Me.DGcombo49 = New DGcombo
        Me.DGcombo50 = New DGcombo
        Me.DGcombo51 = New DGcombo
        Me.UCdate38 = New UCdate
        Me.UCdate39 = New UCdate
        Me.DGcombo52 = New DGcombo
        Me.DGcombo53 = New DGcombo
        Me.UCdate40 = New UCdate
        Me.UCdate41 = New UCdate
        Me.DGcombo54 = New DGcombo
        Me.DGcombo55 = New DGcombo
        Me.DGcombo56 = New DGcombo
        Me.DGcombo57 = New DGcombo
        Me.DGcombo58 = New DGcombo
        Me.DGcombo59 = New DGcombo
        Me.UCdate42 = New UCdate
        Me.UCdate43 = New UCdate
        Me.UCdate44 = New UCdate
        Me.DGcombo60 = New DGcombo
        Me.DGcombo61 = New DGcombo
        Me.DGcombo62 = New DGcombo
        Me.DGcombo63 = New DGcombo
        Me.UCdate45 = New UCdate
        Me.UCdate46 = New UCdate
        Me.TabIzpisi.SuspendLayout()
        Me.TabPageizplacilne.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBoxJS.SuspendLayout()
        Me.GroupBox125.SuspendLayout()
        Me.GroupBoxObdobjeStroski.SuspendLayout()
        Me.GroupBoxkontoStroski.SuspendLayout()
        Me.GroupBoxStrmStroski.SuspendLayout()
        Me.GroupBoxSortKnjizbStroski.SuspendLayout()
        Me.TabPageZbir.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox148.SuspendLayout()
        Me.GroupBox126.SuspendLayout()
        Me.GroupBox122.SuspendLayout()
        Me.GroupBox123.SuspendLayout()
        Me.GroupBox124.SuspendLayout()
        Me.GroupBoxobdobje.SuspendLayout()
        Me.GroupBoxNasvojostran.SuspendLayout()
        Me.TabPageREK.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox149.SuspendLayout()
        Me.GroupBox132.SuspendLayout()
        Me.GroupBox131.SuspendLayout()
        Me.GroupBox127.SuspendLayout()
        Me.GroupBox128.SuspendLayout()
        Me.GroupBox129.SuspendLayout()
        Me.GroupBox130.SuspendLayout()
        Me.TabPageAjpes.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox174.SuspendLayout()
        Me.GroupBox159.SuspendLayout()
        Me.GroupBox138.SuspendLayout()
        Me.GroupBox137.SuspendLayout()
        Me.GroupBox133.SuspendLayout()
        Me.GroupBox134.SuspendLayout()
        Me.GroupBox135.SuspendLayout()
        Me.GroupBox136.SuspendLayout()
        Me.TabPagePriprava.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox140.SuspendLayout()
        Me.GroupBox145.SuspendLayout()
        Me.GroupBox142.SuspendLayout()
        Me.GroupBox143.SuspendLayout()
        Me.Placilninalogi.SuspendLayout()
        Me.TabTemeljnica.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox150.SuspendLayout()
        Me.GroupBox146.SuspendLayout()
        Me.GroupBox141.SuspendLayout()
        Me.GroupBox144.SuspendLayout()
        Me.GroupBox147.SuspendLayout()
        Me.TabBanke.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox165.SuspendLayout()
        Me.GroupBox158.SuspendLayout()
        Me.GroupBox157.SuspendLayout()
        Me.GroupBox160.SuspendLayout()
        Me.GroupBox154.SuspendLayout()
        Me.GroupBox155.SuspendLayout()
        Me.GroupBox156.SuspendLayout()
        Me.TabPageM4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox161.SuspendLayout()
        Me.GroupBox162.SuspendLayout()
        Me.GroupBox163.SuspendLayout()
        Me.GroupBox164.SuspendLayout()
        Me.GroupBox166.SuspendLayout()
        Me.TabPageDohodnina.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox176.SuspendLayout()
        Me.TabPageDPZ.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox175.SuspendLayout()
        Me.GroupBox178.SuspendLayout()
        Me.PanelGumbi.SuspendLayout()
        Me.PanelTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.GroupBox64.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox67.SuspendLayout()
        Me.GroupBox68.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.GroupBox74.SuspendLayout()
        Me.GroupBox75.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.GroupBox77.SuspendLayout()
        Me.GroupBox78.SuspendLayout()
        Me.GroupBox79.SuspendLayout()
        Me.GroupBox80.SuspendLayout()
        Me.GroupBox81.SuspendLayout()
        Me.GroupBox82.SuspendLayout()
        Me.GroupBox83.SuspendLayout()
        Me.GroupBox84.SuspendLayout()
        Me.GroupBox85.SuspendLayout()
        Me.GroupBox86.SuspendLayout()
        Me.GroupBox87.SuspendLayout()
        Me.GroupBox88.SuspendLayout()
        Me.GroupBox89.SuspendLayout()
        Me.GroupBox90.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox91.SuspendLayout()
        Me.GroupBox92.SuspendLayout()
        Me.GroupBox93.SuspendLayout()
        Me.GroupBox94.SuspendLayout()
        Me.GroupBox95.SuspendLayout()
        Me.GroupBox96.SuspendLayout()
        Me.GroupBox97.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox98.SuspendLayout()
        Me.GroupBox99.SuspendLayout()
        Me.GroupBox100.SuspendLayout()
        Me.GroupBox101.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.GroupBox104.SuspendLayout()
        Me.GroupBox105.SuspendLayout()
        Me.GroupBox106.SuspendLayout()
        Me.GroupBox107.SuspendLayout()
        Me.GroupBox108.SuspendLayout()
        Me.GroupBox109.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.GroupBox110.SuspendLayout()
        Me.GroupBox111.SuspendLayout()
        Me.GroupBox112.SuspendLayout()
        Me.GroupBox113.SuspendLayout()
        Me.GroupBox114.SuspendLayout()
        Me.GroupBox115.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox116.SuspendLayout()
        Me.GroupBox117.SuspendLayout()
        Me.GroupBox118.SuspendLayout()
        Me.GroupBox119.SuspendLayout()
        Me.GroupBox120.SuspendLayout()
        Me.GroupBox121.SuspendLayout()
        Me.GroupBox139.SuspendLayout()
        Me.GroupBox151.SuspendLayout()
        Me.GroupBox152.SuspendLayout()
        Me.GroupBox153.SuspendLayout()
        Me.GroupBox167.SuspendLayout()
        Me.GroupBox168.SuspendLayout()
        Me.GroupBox169.SuspendLayout()
        Me.GroupBox170.SuspendLayout()
        Me.GroupBox171.SuspendLayout()
        Me.GroupBox172.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabIzpisi
        '
        Me.TabIzpisi.Controls.Add(Me.TabPageizplacilne)
        Me.TabIzpisi.Controls.Add(Me.TabPageZbir)
        Me.TabIzpisi.Controls.Add(Me.TabPageREK)
        Me.TabIzpisi.Controls.Add(Me.TabPageAjpes)
        Me.TabIzpisi.Controls.Add(Me.TabPagePriprava)
        Me.TabIzpisi.Controls.Add(Me.Placilninalogi)
        Me.TabIzpisi.Controls.Add(Me.TabTemeljnica)
        Me.TabIzpisi.Controls.Add(Me.TabBanke)
        Me.TabIzpisi.Controls.Add(Me.TabPageM4)
        Me.TabIzpisi.Controls.Add(Me.TabPageDohodnina)
        Me.TabIzpisi.Controls.Add(Me.TabPageDPZ)
        Me.TabIzpisi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabIzpisi.Location = New System.Drawing.Point(0, 0)
        Me.TabIzpisi.Name = "TabIzpisi"
        Me.TabIzpisi.SelectedIndex = 0
        Me.TabIzpisi.Size = New System.Drawing.Size(655, 429)
        Me.TabIzpisi.TabIndex = 10
        Me.TabIzpisi.TabStop = False
        '
        'TabPageizplacilne
        '
        Me.TabPageizplacilne.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageizplacilne.Controls.Add(Me.Panel2)
        Me.TabPageizplacilne.Location = New System.Drawing.Point(4, 22)
        Me.TabPageizplacilne.Name = "TabPageizplacilne"
        Me.TabPageizplacilne.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageizplacilne.Size = New System.Drawing.Size(647, 403)
        Me.TabPageizplacilne.TabIndex = 4
        Me.TabPageizplacilne.Text = "Izplačilne liste"
        Me.TabPageizplacilne.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChkVsaneobdavcena)
        Me.Panel2.Controls.Add(Me.GroupBoxJS)
        Me.Panel2.Controls.Add(Me.GroupBox125)
        Me.Panel2.Controls.Add(Me.GroupBoxObdobjeStroski)
        Me.Panel2.Controls.Add(Me.GroupBoxkontoStroski)
        Me.Panel2.Controls.Add(Me.GroupBoxStrmStroski)
        Me.Panel2.Controls.Add(Me.GroupBoxSortKnjizbStroski)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(641, 397)
        Me.Panel2.TabIndex = 6
        '
        'ChkVsaneobdavcena
        '
        Me.ChkVsaneobdavcena.Location = New System.Drawing.Point(155, 345)
        Me.ChkVsaneobdavcena.Name = "ChkVsaneobdavcena"
        Me.ChkVsaneobdavcena.Size = New System.Drawing.Size(202, 40)
        Me.ChkVsaneobdavcena.TabIndex = 6
        Me.ChkVsaneobdavcena.Text = "Pri plači vključi vsa neobdavčena izplačila v mesecu"
        Me.ChkVsaneobdavcena.UseVisualStyleBackColor = True
        '
        'GroupBoxJS
        '
        Me.GroupBoxJS.Controls.Add(Me.chkobrazec)
        Me.GroupBoxJS.Controls.Add(Me.Label142)
        Me.GroupBoxJS.Controls.Add(Me.XMLOznaka)
        Me.GroupBoxJS.Controls.Add(Me.ButtonISPAP)
        Me.GroupBoxJS.Location = New System.Drawing.Point(361, 240)
        Me.GroupBoxJS.Name = "GroupBoxJS"
        Me.GroupBoxJS.Size = New System.Drawing.Size(266, 100)
        Me.GroupBoxJS.TabIndex = 5
        Me.GroupBoxJS.TabStop = False
        Me.GroupBoxJS.Text = "Javni sektor"
        '
        'chkobrazec
        '
        Me.chkobrazec.AutoSize = True
        Me.chkobrazec.Checked = True
        Me.chkobrazec.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkobrazec.Location = New System.Drawing.Point(22, 36)
        Me.chkobrazec.Name = "chkobrazec"
        Me.chkobrazec.Size = New System.Drawing.Size(152, 17)
        Me.chkobrazec.TabIndex = 1
        Me.chkobrazec.TabStop = False
        Me.chkobrazec.Text = "Prikaži xml v obliki obrazca"
        Me.chkobrazec.UseVisualStyleBackColor = True
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(19, 18)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(217, 13)
        Me.Label142.TabIndex = 2
        Me.Label142.Text = "Oznaka: (0=poročanje/1=storno/3 poračun):"
        '
        'XMLOznaka
        '
        Me.XMLOznaka.Location = New System.Drawing.Point(240, 14)
        Me.XMLOznaka.MaxLength = 3
        Me.XMLOznaka.Name = "XMLOznaka"
        Me.XMLOznaka.Size = New System.Drawing.Size(16, 20)
        Me.XMLOznaka.TabIndex = 0
        Me.XMLOznaka.TabStop = False
        Me.XMLOznaka.Text = "0"
        '
        'ButtonISPAP
        '
        Me.ButtonISPAP.Image = CType(resources.GetObject("ButtonISPAP.Image"), System.Drawing.Image)
        Me.ButtonISPAP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonISPAP.Location = New System.Drawing.Point(17, 56)
        Me.ButtonISPAP.Name = "ButtonISPAP"
        Me.ButtonISPAP.Size = New System.Drawing.Size(187, 40)
        Me.ButtonISPAP.TabIndex = 4
        Me.ButtonISPAP.Text = "Pripravi XML (ISPAP)"
        Me.ButtonISPAP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonISPAP.UseVisualStyleBackColor = True
        '
        'GroupBox125
        '
        Me.GroupBox125.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox125.Controls.Add(Me.RadioButtonPodpisne)
        Me.GroupBox125.Controls.Add(Me.RadioButtonIzplacilne)
        Me.GroupBox125.Location = New System.Drawing.Point(155, 240)
        Me.GroupBox125.Name = "GroupBox125"
        Me.GroupBox125.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox125.TabIndex = 4
        Me.GroupBox125.TabStop = False
        Me.GroupBox125.Text = "Izbira izpisa"
        '
        'RadioButtonPodpisne
        '
        Me.RadioButtonPodpisne.AutoSize = True
        Me.RadioButtonPodpisne.Location = New System.Drawing.Point(13, 60)
        Me.RadioButtonPodpisne.Name = "RadioButtonPodpisne"
        Me.RadioButtonPodpisne.Size = New System.Drawing.Size(113, 17)
        Me.RadioButtonPodpisne.TabIndex = 1
        Me.RadioButtonPodpisne.Text = "Izpis podpisne liste"
        Me.RadioButtonPodpisne.UseVisualStyleBackColor = True
        '
        'RadioButtonIzplacilne
        '
        Me.RadioButtonIzplacilne.AutoSize = True
        Me.RadioButtonIzplacilne.Checked = True
        Me.RadioButtonIzplacilne.Location = New System.Drawing.Point(13, 32)
        Me.RadioButtonIzplacilne.Name = "RadioButtonIzplacilne"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
    End Sub
End Class
