Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vkadri))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.odhod = New CYTELIO.UCdate()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.prihod = New CYTELIO.UCdate()
        Me.ddizven_podjetja_let = New CYTELIO.NumericTextbox()
        Me.ddizven_podjetja_mes = New CYTELIO.NumericTextbox()
        Me.ddizven_podjetja_dni = New CYTELIO.NumericTextbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.banka2 = New CYTELIO.DGcombobox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.tek_racun2procent = New CYTELIO.NumericTextbox()
        Me.Tek_racun2 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Buttonbanke = New System.Windows.Forms.Button()
        Me.tek_racun = New System.Windows.Forms.TextBox()
        Me.bankanak = New CYTELIO.DGcombobox()
        Me.banka = New CYTELIO.DGcombobox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.skupina_prisotnost = New System.Windows.Forms.TextBox()
        Me.Buttonrel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.davcna_upravai = New CYTELIO.DGcombo()
        Me.ButtonDavcne = New System.Windows.Forms.Button()
        Me.strm = New CYTELIO.DGcombo()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Buttonstrm = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.solajsava = New CYTELIO.DGcombobox()
        Me.oolajsava = New CYTELIO.DGcombobox()
        Me.polajsava = New CYTELIO.DGcombobox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonRazredi = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pog = New System.Windows.Forms.ComboBox()
        Me.razred = New CYTELIO.DGcombobox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.brutoura = New CYTELIO.NumericTextbox()
        Me.brutolani = New CYTELIO.NumericTextbox()
        Me.pokzneskep = New CYTELIO.NumericTextbox()
        Me.letoosnove = New CYTELIO.NumericTextbox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.relacija = New CYTELIO.DGcombobox()
        Me.stopnjadohodnine = New CYTELIO.NumericTextbox()
        Me.drugidelodajalec = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me._lblLabels_8 = New System.Windows.Forms.Label()
        Me._lblLabels_9 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Ulica = New System.Windows.Forms.TextBox()
        Me.ButtonPoste = New System.Windows.Forms.Button()
        Me.Posta = New CYTELIO.DGcombobox()
        Me.kraj = New System.Windows.Forms.TextBox()
        Me.telefon = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonObcine = New System.Windows.Forms.Button()
        Me.ButtonDrzave = New System.Windows.Forms.Button()
        Me.drzavljanstvo = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.obcina = New CYTELIO.DGcombo()
        Me.drzava = New CYTELIO.DGcombo()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._lblLabels_17 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.oznaka = New System.Windows.Forms.TextBox()
        Me.priimek = New System.Windows.Forms.TextBox()
        Me.ime = New System.Windows.Forms.TextBox()
        Me.emso = New System.Windows.Forms.TextBox()
        Me.davcna = New System.Windows.Forms.TextBox()
        Me.razmerje = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.davcnajeidtujca = New System.Windows.Forms.CheckBox()
        Me.Nerezident = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelPOGBOTTOM = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RegstevVozila = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lanskidopust = New CYTELIO.NumericTextbox()
        Me.letnidopust = New CYTELIO.NumericTextbox()
        Me.dopust = New CYTELIO.NumericTextbox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.dodatnaoznaka = New System.Windows.Forms.TextBox()
        Me.javnadela = New System.Windows.Forms.CheckBox()
        Me.prispevekben = New CYTELIO.DGcombobox()
        Me.izravnava = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ben = New System.Windows.Forms.CheckBox()
        Me.oznakaaop = New System.Windows.Forms.TextBox()
        Me.PanelPOGFILL = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.jeupokojen = New System.Windows.Forms.CheckBox()
        Me.opisinvalidnosti = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.stopnjainvalidnosti = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dopolnilnodelo = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddelodajalecime = New System.Windows.Forms.TextBox()
        Me.ddelodajalecmaticna = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ddelodajaleckraj = New System.Windows.Forms.TextBox()
        Me.ButtonPoste3 = New System.Windows.Forms.Button()
        Me.ddelodajalecposta = New CYTELIO.DGcombobox()
        Me.ddelodajaleculica = New System.Windows.Forms.TextBox()
        Me.jeinvalidnadkvoto = New System.Windows.Forms.CheckBox()
        Me.jeinvalid = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Buttonobcine2 = New System.Windows.Forms.Button()
        Me.Buttondrzave3 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.zdrzava = New CYTELIO.DGcombo()
        Me.zobcina = New CYTELIO.DGcombo()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.zkraj = New System.Windows.Forms.TextBox()
        Me.ButtonPoste2 = New System.Windows.Forms.Button()
        Me.zposta = New CYTELIO.DGcombobox()
        Me.zulica = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.regstev = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Buttondrzave2 = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.spol = New System.Windows.Forms.ComboBox()
        Me.rojstni_datum = New CYTELIO.UCdate()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.rojstni_kraj = New System.Windows.Forms.TextBox()
        Me.drzava_rojstva = New CYTELIO.DGcombo()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PanelDODATNITOP = New System.Windows.Forms.Panel()
        Me.Gbopis = New System.Windows.Forms.GroupBox()
        Me.opombe = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Pogodba = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.usposobljenost = New CYTELIO.DGcombobox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.delovnorazmerje = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.A025 = New System.Windows.Forms.CheckBox()
        Me.A024 = New System.Windows.Forms.CheckBox()
        Me.datum_do30 = New CYTELIO.UCdate()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Chk_do30 = New System.Windows.Forms.CheckBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.datum_0kratDO = New CYTELIO.UCdate()
        Me.datum_vraciloDO = New CYTELIO.UCdate()
        Me.Chk_0krat = New System.Windows.Forms.CheckBox()
        Me.Chk_5krat = New System.Windows.Forms.CheckBox()
        Me.Chk_vracilo = New System.Windows.Forms.CheckBox()
        Me.Chk_starost = New System.Windows.Forms.CheckBox()
        Me.Chk_nad60 = New System.Windows.Forms.CheckBox()
        Me.posebni5 = New System.Windows.Forms.CheckBox()
        Me.posebni4 = New System.Windows.Forms.CheckBox()
        Me.posebni3 = New System.Windows.Forms.CheckBox()
        Me.posebni2 = New System.Windows.Forms.CheckBox()
        Me.posebni1 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.vzrok_odhoda = New System.Windows.Forms.TextBox()
        Me.nacinprenehanja = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.prisotnost = New CYTELIO.NumericTextbox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.razporeditevdelcasa = New System.Windows.Forms.TextBox()
        Me.krajdela = New System.Windows.Forms.TextBox()
        Me.urtedensko = New CYTELIO.NumericTextbox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Status_ident = New CYTELIO.NumericTextbox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.razlogzadolocencas = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.konkurencnaklavzula = New System.Windows.Forms.CheckBox()
        Me.vrstapogodbe = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.datumpogodbe = New CYTELIO.UCdate()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.poklicnaziv = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dm = New CYTELIO.DGcombobox()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.izobrazba = New System.Windows.Forms.TextBox()
        Me.izobrazbao = New System.Windows.Forms.TextBox()
        Me.stopnjastrokovneusposobljenosti = New System.Windows.Forms.TextBox()
        Me.detasiran = New System.Windows.Forms.CheckBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.del_mesto = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Pokznesekp = New CYTELIO.NumericTextbox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Pokprocentp = New CYTELIO.NumericTextbox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Pokprocentd = New CYTELIO.NumericTextbox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Pokzneseks = New CYTELIO.NumericTextbox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Pokznesekd = New CYTELIO.NumericTextbox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Pokzavarovan = New System.Windows.Forms.ComboBox()
        Me.Pokracun = New System.Windows.Forms.TextBox()
        Me.Pokpogodba = New System.Windows.Forms.TextBox()
        Me.Pokdatumzac = New CYTELIO.UCdate()
        Me.Pokdatumkon = New CYTELIO.UCdate()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.mednarodnaodlocba = New System.Windows.Forms.TextBox()
        Me.drugapogodba = New System.Windows.Forms.TextBox()
        Me.datumodlocbe = New CYTELIO.UCdate()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.organizdajedovoljenja = New System.Windows.Forms.TextBox()
        Me.stevilkadeldovoljenja = New System.Windows.Forms.TextBox()
        Me.vrstadeldovoljenja = New System.Windows.Forms.TextBox()
        Me.datumiztekadeldovoljenja = New CYTELIO.UCdate()
        Me.datumizdajedeldovoljenja = New CYTELIO.UCdate()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.gbFIN = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.FP9 = New CYTELIO.NumericTextbox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.FP8 = New CYTELIO.NumericTextbox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.FP7 = New CYTELIO.NumericTextbox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.FP6 = New CYTELIO.NumericTextbox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.FP5 = New CYTELIO.NumericTextbox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.FP4 = New CYTELIO.NumericTextbox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.FP3 = New CYTELIO.NumericTextbox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.FP2 = New CYTELIO.NumericTextbox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.FP1 = New CYTELIO.NumericTextbox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.PogodbaJS = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Pokprocent = New CYTELIO.NumericTextbox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Pokfinancer3 = New CYTELIO.NumericTextbox()
        Me.pokfinancer2 = New CYTELIO.NumericTextbox()
        Me.pokfinancer1 = New CYTELIO.NumericTextbox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Pokrazred = New CYTELIO.DGcombobox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.DMdelmesto = New CYTELIO.DGcombo()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DMPlacaosnovnaFDMN = New CYTELIO.NumericTextbox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.DMPlacarazredFDMN = New CYTELIO.NumericTextbox()
        Me.DMRazredFDMN = New CYTELIO.DGcombobox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DMGumbPreklici = New System.Windows.Forms.Button()
        Me.DMGumbShrani = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.dmdatzac = New CYTELIO.UCdate()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.dmdatkon = New CYTELIO.UCdate()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.DMaktivno = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.dmdelez = New CYTELIO.NumericTextbox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.dmplacaprimerljiva = New CYTELIO.NumericTextbox()
        Me.DMZmanjsanjeProcent = New CYTELIO.NumericTextbox()
        Me.DMjerazlika = New System.Windows.Forms.CheckBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.DMPlacaPRazred = New CYTELIO.NumericTextbox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.DMPlacaprevedena = New CYTELIO.NumericTextbox()
        Me.DMRazredPreveden = New CYTELIO.DGcombobox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DMPlacaosnovna = New CYTELIO.NumericTextbox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.DMplacaRazred = New CYTELIO.NumericTextbox()
        Me.DMrazred = New CYTELIO.DGcombobox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.DMBN = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Gumb_preklici = New System.Windows.Forms.Button()
        Me.Gumb_posodobi = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PanelPOGBOTTOM.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.PanelPOGFILL.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.PanelDODATNITOP.SuspendLayout()
        Me.Gbopis.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gbFIN.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.DMBN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DMBN.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(723, 554)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(715, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Osnovni podatki"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(709, 522)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox4.Location = New System.Drawing.Point(366, 374)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(340, 67)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Vstop v podjetje, delovna doba pred vstopom, izstop"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.odhod, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label23, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label44, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label45, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.prihod, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ddizven_podjetja_let, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ddizven_podjetja_mes, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ddizven_podjetja_dni, 3, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(2, 12)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(335, 49)
        Me.TableLayoutPanel2.TabIndex = 242
        '
        'odhod
        '
        Me.odhod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.odhod.Location = New System.Drawing.Point(191, 23)
        Me.odhod.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.odhod.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.odhod.Name = "odhod"
        Me.odhod.Size = New System.Drawing.Size(141, 23)
        Me.odhod.TabIndex = 4
        Me.odhod.textbackcolor = System.Drawing.SystemColors.Window
        Me.odhod.textforecolor = System.Drawing.SystemColors.WindowText
        Me.odhod.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "Datum vstopa:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(91, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 199
        Me.Label20.Text = "Let prej:"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(123, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(29, 14)
        Me.Label23.TabIndex = 200
        Me.Label23.Text = "Mes.prej:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(158, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(27, 14)
        Me.Label44.TabIndex = 215
        Me.Label44.Text = "Dni prej:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(191, 7)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(141, 13)
        Me.Label45.TabIndex = 213
        Me.Label45.Text = "Datum izstopa:"
        '
        'prihod
        '
        Me.prihod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prihod.Location = New System.Drawing.Point(3, 23)
        Me.prihod.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.prihod.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.prihod.Name = "prihod"
        Me.prihod.Size = New System.Drawing.Size(82, 23)
        Me.prihod.TabIndex = 0
        Me.prihod.textbackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.prihod.textforecolor = System.Drawing.SystemColors.WindowText
        Me.prihod.Value = Nothing
        '
        'ddizven_podjetja_let
        '
        Me.ddizven_podjetja_let.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddizven_podjetja_let.Location = New System.Drawing.Point(91, 23)
        Me.ddizven_podjetja_let.Name = "ddizven_podjetja_let"
        Me.ddizven_podjetja_let.Size = New System.Drawing.Size(26, 20)
        Me.ddizven_podjetja_let.TabIndex = 1
        Me.ddizven_podjetja_let.Text = "0,00"
        Me.ddizven_podjetja_let.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ddizven_podjetja_let.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'ddizven_podjetja_mes
        '
        Me.ddizven_podjetja_mes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddizven_podjetja_mes.Location = New System.Drawing.Point(123, 23)
        Me.ddizven_podjetja_mes.Name = "ddizven_podjetja_mes"
        Me.ddizven_podjetja_mes.Size = New System.Drawing.Size(29, 20)
        Me.ddizven_podjetja_mes.TabIndex = 2
        Me.ddizven_podjetja_mes.Text = "0,00"
        Me.ddizven_podjetja_mes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ddizven_podjetja_mes.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'ddizven_podjetja_dni
        '
        Me.ddizven_podjetja_dni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddizven_podjetja_dni.Location = New System.Drawing.Point(158, 23)
        Me.ddizven_podjetja_dni.Name = "ddizven_podjetja_dni"
        Me.ddizven_podjetja_dni.Size = New System.Drawing.Size(27, 20)
        Me.ddizven_podjetja_dni.TabIndex = 3
        Me.ddizven_podjetja_dni.Text = "0,00"
        Me.ddizven_podjetja_dni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ddizven_podjetja_dni.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox3.Controls.Add(Me.Label109)
        Me.GroupBox3.Controls.Add(Me.banka2)
        Me.GroupBox3.Controls.Add(Me.Label108)
        Me.GroupBox3.Controls.Add(Me.Label106)
        Me.GroupBox3.Controls.Add(Me.tek_racun2procent)
        Me.GroupBox3.Controls.Add(Me.Tek_racun2)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Buttonbanke)
        Me.GroupBox3.Controls.Add(Me.tek_racun)
        Me.GroupBox3.Controls.Add(Me.bankanak)
        Me.GroupBox3.Controls.Add(Me.banka)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 374)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 108)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Podatki za nakazilo"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(3, 66)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(72, 13)
        Me.Label109.TabIndex = 264
        Me.Label109.Text = "Druga banka:"
        '
        'banka2
        '
        Me.banka2.Bindtext = ""
        Me.banka2.combobackcolor = System.Drawing.SystemColors.Window
        Me.banka2.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.banka2.DGcolsizes = "60,fill"
        Me.banka2.DGwidth = 350.0!
        Me.banka2.lblbackcolor = System.Drawing.SystemColors.Control
        Me.banka2.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.banka2.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.banka2.lbltext = ""
        Me.banka2.Location = New System.Drawing.Point(6, 82)
        Me.banka2.Margin = New System.Windows.Forms.Padding(4)
        Me.banka2.Name = "banka2"
        Me.banka2.Size = New System.Drawing.Size(68, 23)
        Me.banka2.SQLdropdown = "select idepa as [Šifra],Naziv from partner"
        Me.banka2.SQLvalid = "Select idepa as [Šifra],Naziv from partner where idepa='#Text#' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.banka2.SQLwherenum = "idepa>='#Text#'"
        Me.banka2.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV"
        Me.banka2.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.banka2.TabIndex = 4
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(103, 66)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(60, 13)
        Me.Label108.TabIndex = 262
        Me.Label108.Text = "Drugi TRK:"
        '
        'Label106
        '
        Me.Label106.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(272, 66)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(84, 13)
        Me.Label106.TabIndex = 261
        Me.Label106.Text = "% na drugi TRK:"
        '
        'tek_racun2procent
        '
        Me.tek_racun2procent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tek_racun2procent.Location = New System.Drawing.Point(283, 82)
        Me.tek_racun2procent.Name = "tek_racun2procent"
        Me.tek_racun2procent.Size = New System.Drawing.Size(69, 20)
        Me.tek_racun2procent.TabIndex = 6
        Me.tek_racun2procent.Text = "0,00"
        Me.tek_racun2procent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tek_racun2procent.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Tek_racun2
        '
        Me.Tek_racun2.AcceptsReturn = True
        Me.Tek_racun2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tek_racun2.BackColor = System.Drawing.SystemColors.Window
        Me.Tek_racun2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tek_racun2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tek_racun2.Location = New System.Drawing.Point(106, 82)
        Me.Tek_racun2.MaxLength = 25
        Me.Tek_racun2.Name = "Tek_racun2"
        Me.Tek_racun2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tek_racun2.Size = New System.Drawing.Size(172, 20)
        Me.Tek_racun2.TabIndex = 5
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(275, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(83, 13)
        Me.Label52.TabIndex = 258
        Me.Label52.Text = "Banka nakazila:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(2, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(259, 13)
        Me.Label46.TabIndex = 257
        Me.Label46.Text = "Banka, kateri se posredujejo podatki in TRK delavca:"
        '
        'Buttonbanke
        '
        Me.Buttonbanke.Image = CType(resources.GetObject("Buttonbanke.Image"), System.Drawing.Image)
        Me.Buttonbanke.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttonbanke.Location = New System.Drawing.Point(74, 34)
        Me.Buttonbanke.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttonbanke.Name = "Buttonbanke"
        Me.Buttonbanke.Size = New System.Drawing.Size(29, 22)
        Me.Buttonbanke.TabIndex = 1
        Me.Buttonbanke.TabStop = False
        Me.Buttonbanke.UseVisualStyleBackColor = True
        '
        'tek_racun
        '
        Me.tek_racun.AcceptsReturn = True
        Me.tek_racun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tek_racun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tek_racun.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tek_racun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tek_racun.Location = New System.Drawing.Point(106, 35)
        Me.tek_racun.MaxLength = 50
        Me.tek_racun.Name = "tek_racun"
        Me.tek_racun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tek_racun.Size = New System.Drawing.Size(170, 20)
        Me.tek_racun.TabIndex = 2
        '
        'bankanak
        '
        Me.bankanak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bankanak.Bindtext = ""
        Me.bankanak.combobackcolor = System.Drawing.SystemColors.Window
        Me.bankanak.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.bankanak.DGcolsizes = "60,fill"
        Me.bankanak.DGwidth = 350.0!
        Me.bankanak.lblbackcolor = System.Drawing.SystemColors.Control
        Me.bankanak.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bankanak.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.bankanak.lbltext = ""
        Me.bankanak.Location = New System.Drawing.Point(283, 35)
        Me.bankanak.Margin = New System.Windows.Forms.Padding(4)
        Me.bankanak.Name = "bankanak"
        Me.bankanak.Size = New System.Drawing.Size(68, 23)
        Me.bankanak.SQLdropdown = "select idepa as [Šifra],Naziv from partner"
        Me.bankanak.SQLvalid = "Select idepa as [Šifra],Naziv from partner where idepa='#Text#' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bankanak.SQLwherenum = "idepa>='#Text#'"
        Me.bankanak.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV"
        Me.bankanak.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.bankanak.TabIndex = 3
        '
        'banka
        '
        Me.banka.Bindtext = ""
        Me.banka.combobackcolor = System.Drawing.SystemColors.Window
        Me.banka.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.banka.DGcolsizes = "60,fill"
        Me.banka.DGwidth = 350.0!
        Me.banka.lblbackcolor = System.Drawing.SystemColors.Control
        Me.banka.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.banka.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.banka.lbltext = ""
        Me.banka.Location = New System.Drawing.Point(5, 34)
        Me.banka.Margin = New System.Windows.Forms.Padding(4)
        Me.banka.Name = "banka"
        Me.banka.Size = New System.Drawing.Size(68, 23)
        Me.banka.SQLdropdown = "select idepa as [Šifra],Naziv from partner"
        Me.banka.SQLvalid = "Select idepa as [Šifra],Naziv from partner where idepa='#Text#' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.banka.SQLwherenum = "idepa>='#Text#'"
        Me.banka.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV"
        Me.banka.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.banka.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox2.Controls.Add(Me.skupina_prisotnost)
        Me.GroupBox2.Controls.Add(Me.Buttonrel)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.relacija)
        Me.GroupBox2.Controls.Add(Me.stopnjadohodnine)
        Me.GroupBox2.Controls.Add(Me.drugidelodajalec)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(706, 172)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Podatki za izračun plače in dohodnino"
        '
        'skupina_prisotnost
        '
        Me.skupina_prisotnost.AcceptsReturn = True
        Me.skupina_prisotnost.BackColor = System.Drawing.SystemColors.Window
        Me.skupina_prisotnost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.skupina_prisotnost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.skupina_prisotnost.Location = New System.Drawing.Point(515, 90)
        Me.skupina_prisotnost.MaxLength = 25
        Me.skupina_prisotnost.Name = "skupina_prisotnost"
        Me.skupina_prisotnost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.skupina_prisotnost.Size = New System.Drawing.Size(67, 20)
        Me.skupina_prisotnost.TabIndex = 4
        Me.skupina_prisotnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Buttonrel
        '
        Me.Buttonrel.Image = CType(resources.GetObject("Buttonrel.Image"), System.Drawing.Image)
        Me.Buttonrel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttonrel.Location = New System.Drawing.Point(660, 89)
        Me.Buttonrel.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttonrel.Name = "Buttonrel"
        Me.Buttonrel.Size = New System.Drawing.Size(29, 22)
        Me.Buttonrel.TabIndex = 261
        Me.Buttonrel.TabStop = False
        Me.Buttonrel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.davcna_upravai, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonDavcne, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.strm, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label38, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Buttonstrm, 3, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(8, 114)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(684, 41)
        Me.TableLayoutPanel5.TabIndex = 6
        '
        'davcna_upravai
        '
        Me.davcna_upravai.AutoSize = True
        Me.davcna_upravai.Bindtext = ""
        Me.davcna_upravai.combobackcolor = System.Drawing.SystemColors.Window
        Me.davcna_upravai.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.davcna_upravai.DGcolsizes = "60,fill"
        Me.davcna_upravai.DGwidth = 0.0!
        Me.davcna_upravai.Dock = System.Windows.Forms.DockStyle.Fill
        Me.davcna_upravai.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.davcna_upravai.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.davcna_upravai.lblforecolor = System.Drawing.Color.Blue
        Me.davcna_upravai.lbltext = ""
        Me.davcna_upravai.Location = New System.Drawing.Point(4, 17)
        Me.davcna_upravai.Margin = New System.Windows.Forms.Padding(4)
        Me.davcna_upravai.Name = "davcna_upravai"
        Me.davcna_upravai.Size = New System.Drawing.Size(240, 20)
        Me.davcna_upravai.SQLcn = "OD"
        Me.davcna_upravai.SQLdropdown = "Select sifra as [Šifra], Naziv  from davcne"
        Me.davcna_upravai.SQLvalid = "Select sifra,naziv  from davcne where sifra='#Text#'"
        Me.davcna_upravai.SQLwherenum = "sifra>='#Text#'"
        Me.davcna_upravai.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV"
        Me.davcna_upravai.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
        Me.davcna_upravai.TabIndex = 0
        Me.davcna_upravai.textsize = 60.0!
        '
        'ButtonDavcne
        '
        Me.ButtonDavcne.Image = CType(resources.GetObject("ButtonDavcne.Image"), System.Drawing.Image)
        Me.ButtonDavcne.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDavcne.Location = New System.Drawing.Point(248, 13)
        Me.ButtonDavcne.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonDavcne.Name = "ButtonDavcne"
        Me.ButtonDavcne.Size = New System.Drawing.Size(30, 22)
        Me.ButtonDavcne.TabIndex = 1
        Me.ButtonDavcne.TabStop = False
        Me.ButtonDavcne.UseVisualStyleBackColor = True
        '
        'strm
        '
        Me.strm.AutoSize = True
        Me.strm.Bindtext = ""
        Me.strm.combobackcolor = System.Drawing.SystemColors.Window
        Me.strm.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.strm.DGwidth = 0.0!
        Me.strm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.strm.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.strm.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.strm.lblforecolor = System.Drawing.Color.Blue
        Me.strm.lbltext = ""
        Me.strm.Location = New System.Drawing.Point(282, 17)
        Me.strm.Margin = New System.Windows.Forms.Padding(4)
        Me.strm.Name = "strm"
        Me.strm.Size = New System.Drawing.Size(364, 20)
        Me.strm.SQLcn = "WIS"
        Me.strm.SQLdropdown = "Select Nalog,Opis  from nalogi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.strm.SQLvalid = "Select nalog,opis  from nalogi where nalog='#Text#'"
        Me.strm.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.strm.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        Me.strm.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY OPIS"
        Me.strm.TabIndex = 2
        Me.strm.textsize = 100.0!
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(281, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(96, 13)
        Me.Label38.TabIndex = 248
        Me.Label38.Text = "Stroškovni nosilec:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(99, 13)
        Me.Label37.TabIndex = 244
        Me.Label37.Text = "Davčna izpostava :"
        '
        'Buttonstrm
        '
        Me.Buttonstrm.Image = CType(resources.GetObject("Buttonstrm.Image"), System.Drawing.Image)
        Me.Buttonstrm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttonstrm.Location = New System.Drawing.Point(650, 13)
        Me.Buttonstrm.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttonstrm.Name = "Buttonstrm"
        Me.Buttonstrm.Size = New System.Drawing.Size(31, 22)
        Me.Buttonstrm.TabIndex = 3
        Me.Buttonstrm.TabStop = False
        Me.Buttonstrm.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label39, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label40, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label41, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.solajsava, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.oolajsava, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.polajsava, 2, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(9, 65)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(322, 40)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(3, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(94, 12)
        Me.Label39.TabIndex = 250
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
