<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sifvnosnastavitev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Chkdeldoba = New System.Windows.Forms.CheckBox
        Me.Chkdopust = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.DavcnaPO = New System.Windows.Forms.TextBox
        Me.NaslovPO = New System.Windows.Forms.TextBox
        Me.NazivPO = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.dob3durs = New System.Windows.Forms.TextBox
        Me.dob2durs = New System.Windows.Forms.TextBox
        Me.dob1durs = New System.Windows.Forms.TextBox
        Me.Chk3 = New System.Windows.Forms.CheckBox
        Me.Chk2 = New System.Windows.Forms.CheckBox
        Me.vp12 = New CYTELIO.DGcombobox
        Me.kodarefgordol = New CYTELIO.DGcombobox
        Me.kodamatgordol = New CYTELIO.DGcombobox
        Me.kodaodtegljaji = New CYTELIO.DGcombobox
        Me.kodadavek = New CYTELIO.DGcombobox
        Me.kodaprispevki = New CYTELIO.DGcombobox
        Me.Kodamaterialni = New CYTELIO.DGcombobox
        Me.ButtonKode = New System.Windows.Forms.Button
        Me.KodaNeto = New CYTELIO.DGcombobox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.vp11 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Chk1 = New System.Windows.Forms.CheckBox
        Me.Checkdodatki = New System.Windows.Forms.CheckBox
        Me.Checkneto = New System.Windows.Forms.CheckBox
        Me.CheckMaterialniposebej = New System.Windows.Forms.CheckBox
        Me.CheckRefgordol = New System.Windows.Forms.CheckBox
        Me.CheckMatgordol = New System.Windows.Forms.CheckBox
        Me.CheckZaodtegljaje = New System.Windows.Forms.CheckBox
        Me.CheckZaprispevke = New System.Windows.Forms.CheckBox
        Me.CheckNaracune = New System.Windows.Forms.CheckBox
        Me.Checkposeznamih = New System.Windows.Forms.CheckBox
        Me.VPrefgordol = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.VPmatgordol = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.VPodtegljaji = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.VPdavek = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.VPprispevki = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.VPmaterialni = New System.Windows.Forms.TextBox
        Me.VPneto = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.gumbpotrdi = New System.Windows.Forms.Button
        Me.gumbpreklici = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel13.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Lavender
        Me.Panel13.Controls.Add(Me.Label17)
        Me.Panel13.Controls.Add(Me.GroupBox3)
        Me.Panel13.Controls.Add(Me.GroupBox2)
        Me.Panel13.Controls.Add(Me.GroupBox1)
        Me.Panel13.Controls.Add(Me.Chk3)
        Me.Panel13.Controls.Add(Me.Chk2)
        Me.Panel13.Controls.Add(Me.vp12)
        Me.Panel13.Controls.Add(Me.kodarefgordol)
        Me.Panel13.Controls.Add(Me.kodamatgordol)
        Me.Panel13.Controls.Add(Me.kodaodtegljaji)
        Me.Panel13.Controls.Add(Me.kodadavek)
        Me.Panel13.Controls.Add(Me.kodaprispevki)
        Me.Panel13.Controls.Add(Me.Kodamaterialni)
        Me.Panel13.Controls.Add(Me.ButtonKode)
        Me.Panel13.Controls.Add(Me.KodaNeto)
        Me.Panel13.Controls.Add(Me.Label10)
        Me.Panel13.Controls.Add(Me.Label9)
        Me.Panel13.Controls.Add(Me.vp11)
        Me.Panel13.Controls.Add(Me.Label8)
        Me.Panel13.Controls.Add(Me.Chk1)
        Me.Panel13.Controls.Add(Me.Checkdodatki)
        Me.Panel13.Controls.Add(Me.Checkneto)
        Me.Panel13.Controls.Add(Me.CheckMaterialniposebej)
        Me.Panel13.Controls.Add(Me.CheckRefgordol)
        Me.Panel13.Controls.Add(Me.CheckMatgordol)
        Me.Panel13.Controls.Add(Me.CheckZaodtegljaje)
        Me.Panel13.Controls.Add(Me.CheckZaprispevke)
        Me.Panel13.Controls.Add(Me.CheckNaracune)
        Me.Panel13.Controls.Add(Me.Checkposeznamih)
        Me.Panel13.Controls.Add(Me.VPrefgordol)
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Controls.Add(Me.VPmatgordol)
        Me.Panel13.Controls.Add(Me.Label5)
        Me.Panel13.Controls.Add(Me.VPodtegljaji)
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.VPdavek)
        Me.Panel13.Controls.Add(Me.Label3)
        Me.Panel13.Controls.Add(Me.VPprispevki)
        Me.Panel13.Controls.Add(Me.Label1)
        Me.Panel13.Controls.Add(Me.VPmaterialni)
        Me.Panel13.Controls.Add(Me.VPneto)
        Me.Panel13.Controls.Add(Me.Label6)
        Me.Panel13.Controls.Add(Me.Label2)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(364, 630)
        Me.Panel13.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Chkdeldoba)
        Me.GroupBox3.Controls.Add(Me.Chkdopust)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(21, 572)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(317, 55)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Izplačilna lista"
        '
        'Chkdeldoba
        '
        Me.Chkdeldoba.AutoSize = True
        Me.Chkdeldoba.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chkdeldoba.Location = New System.Drawing.Point(83, 28)
        Me.Chkdeldoba.Name = "Chkdeldoba"
        Me.Chkdeldoba.Size = New System.Drawing.Size(93, 17)
        Me.Chkdeldoba.TabIndex = 30
        Me.Chkdeldoba.TabStop = False
        Me.Chkdeldoba.Text = "Delovna doba"
        Me.Chkdeldoba.UseVisualStyleBackColor = True
        '
        'Chkdopust
        '
        Me.Chkdopust.AutoSize = True
        Me.Chkdopust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chkdopust.Location = New System.Drawing.Point(11, 28)
        Me.Chkdopust.Name = "Chkdopust"
        Me.Chkdopust.Size = New System.Drawing.Size(60, 17)
        Me.Chkdopust.TabIndex = 29
        Me.Chkdopust.TabStop = False
        Me.Chkdopust.Text = "Dopust"
        Me.Chkdopust.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.DavcnaPO)
        Me.GroupBox2.Controls.Add(Me.NaslovPO)
        Me.GroupBox2.Controls.Add(Me.NazivPO)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 479)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 87)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "POOBLAŠČENEC - za oddajo REK obrazca"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(8, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "D.Š.:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(8, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Naslov:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(8, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Naziv:"
        '
        'DavcnaPO
        '
        Me.DavcnaPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DavcnaPO.Location = New System.Drawing.Point(51, 65)
        Me.DavcnaPO.Name = "DavcnaPO"
        Me.DavcnaPO.Size = New System.Drawing.Size(260, 20)
        Me.DavcnaPO.TabIndex = 3
        '
        'NaslovPO
        '
        Me.NaslovPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NaslovPO.Location = New System.Drawing.Point(51, 40)
        Me.NaslovPO.Name = "NaslovPO"
        Me.NaslovPO.Size = New System.Drawing.Size(260, 20)
        Me.NaslovPO.TabIndex = 2
        '
        'NazivPO
        '
        Me.NazivPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NazivPO.Location = New System.Drawing.Point(51, 16)
        Me.NazivPO.Name = "NazivPO"
        Me.NazivPO.Size = New System.Drawing.Size(260, 20)
        Me.NazivPO.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.dob3durs)
        Me.GroupBox1.Controls.Add(Me.dob2durs)
        Me.GroupBox1.Controls.Add(Me.dob1durs)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 87)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PREJEMNIK - Plačilni nalogi za prispevke:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(8, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Kraj:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(8, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Naslov:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Naziv:"
        '
        'dob3durs
        '
        Me.dob3durs.Location = New System.Drawing.Point(51, 65)
        Me.dob3durs.Name = "dob3durs"
        Me.dob3durs.Size = New System.Drawing.Size(260, 20)
        Me.dob3durs.TabIndex = 3
        '
        'dob2durs
        '
        Me.dob2durs.Location = New System.Drawing.Point(51, 40)
        Me.dob2durs.Name = "dob2durs"
        Me.dob2durs.Size = New System.Drawing.Size(260, 20)
        Me.dob2durs.TabIndex = 2
        '
        'dob1durs
        '
        Me.dob1durs.Location = New System.Drawing.Point(51, 16)
        Me.dob1durs.Name = "dob1durs"
        Me.dob1durs.Size = New System.Drawing.Size(260, 20)
        Me.dob1durs.TabIndex = 1
        '
        'Chk3
        '
        Me.Chk3.AutoSize = True
        Me.Chk3.Location = New System.Drawing.Point(26, 361)
        Me.Chk3.Name = "Chk3"
        Me.Chk3.Size = New System.Drawing.Size(137, 17)
        Me.Chk3.TabIndex = 27
        Me.Chk3.TabStop = False
        Me.Chk3.Text = "Vsak prispevek ločeno "
        Me.Chk3.UseVisualStyleBackColor = True
        '
        'Chk2
        '
        Me.Chk2.AutoSize = True
        Me.Chk2.Location = New System.Drawing.Point(26, 342)
        Me.Chk2.Name = "Chk2"
        Me.Chk2.Size = New System.Drawing.Size(140, 17)
        Me.Chk2.TabIndex = 26
        Me.Chk2.TabStop = False
        Me.Chk2.Text = "Združi prispevke iz in na"
        Me.Chk2.UseVisualStyleBackColor = True
        '
        'vp12
        '
        Me.vp12.Bindtext = ""
        Me.vp12.combobackcolor = System.Drawing.SystemColors.Window
        Me.vp12.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.vp12.DGcolsizes = "40,FILL"
        Me.vp12.DGwidth = 400.0!
        Me.vp12.DovoliBrezValidacije = True
        Me.vp12.lblbackcolor = System.Drawing.SystemColors.Control
        Me.vp12.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.vp12.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.vp12.lbltext = ""
        Me.vp12.Location = New System.Drawing.Point(219, 207)
        Me.vp12.Maxlength = 4
        Me.vp12.Name = "vp12"
        Me.vp12.Size = New System.Drawing.Size(82, 21)
        Me.vp12.SQLcn = "GK"
        Me.vp12.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.vp12.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.vp12.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.vp12.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.vp12.TabIndex = 15
        '
        'kodarefgordol
        '
        Me.kodarefgordol.Bindtext = ""
        Me.kodarefgordol.combobackcolor = System.Drawing.SystemColors.Window
        Me.kodarefgordol.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.kodarefgordol.DGcolsizes = "40,FILL"
        Me.kodarefgordol.DGwidth = 400.0!
        Me.kodarefgordol.DovoliBrezValidacije = True
        Me.kodarefgordol.lblbackcolor = System.Drawing.SystemColors.Control
        Me.kodarefgordol.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kodarefgordol.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.kodarefgordol.lbltext = ""
        Me.kodarefgordol.Location = New System.Drawing.Point(219, 181)
        Me.kodarefgordol.Maxlength = 4
        Me.kodarefgordol.Name = "kodarefgordol"
        Me.kodarefgordol.Size = New System.Drawing.Size(82, 21)
        Me.kodarefgordol.SQLcn = "GK"
        Me.kodarefgordol.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.kodarefgordol.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.kodarefgordol.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.kodarefgordol.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.kodarefgordol.TabIndex = 14
        '
        'kodamatgordol
        '
        Me.kodamatgordol.Bindtext = ""
        Me.kodamatgordol.combobackcolor = System.Drawing.SystemColors.Window
        Me.kodamatgordol.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.kodamatgordol.DGcolsizes = "40,FILL"
        Me.kodamatgordol.DGwidth = 400.0!
        Me.kodamatgordol.DovoliBrezValidacije = True
        Me.kodamatgordol.lblbackcolor = System.Drawing.SystemColors.Control
        Me.kodamatgordol.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kodamatgordol.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.kodamatgordol.lbltext = ""
        Me.kodamatgordol.Location = New System.Drawing.Point(219, 157)
        Me.kodamatgordol.Maxlength = 4
        Me.kodamatgordol.Name = "kodamatgordol"
        Me.kodamatgordol.Size = New System.Drawing.Size(82, 21)
        Me.kodamatgordol.SQLcn = "GK"
        Me.kodamatgordol.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.kodamatgordol.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.kodamatgordol.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.kodamatgordol.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.kodamatgordol.TabIndex = 13
        '
        'kodaodtegljaji
        '
        Me.kodaodtegljaji.Bindtext = ""
        Me.kodaodtegljaji.combobackcolor = System.Drawing.SystemColors.Window
        Me.kodaodtegljaji.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.kodaodtegljaji.DGcolsizes = "40,FILL"
        Me.kodaodtegljaji.DGwidth = 400.0!
        Me.kodaodtegljaji.DovoliBrezValidacije = True
        Me.kodaodtegljaji.lblbackcolor = System.Drawing.SystemColors.Control
        Me.kodaodtegljaji.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kodaodtegljaji.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.kodaodtegljaji.lbltext = ""
        Me.kodaodtegljaji.Location = New System.Drawing.Point(219, 131)
        Me.kodaodtegljaji.Maxlength = 4
        Me.kodaodtegljaji.Name = "kodaodtegljaji"
        Me.kodaodtegljaji.Size = New System.Drawing.Size(82, 21)
        Me.kodaodtegljaji.SQLcn = "GK"
        Me.kodaodtegljaji.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.kodaodtegljaji.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.kodaodtegljaji.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.kodaodtegljaji.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.kodaodtegljaji.TabIndex = 12
        '
        'kodadavek
        '
        Me.kodadavek.Bindtext = ""
        Me.kodadavek.combobackcolor = System.Drawing.SystemColors.Window
        Me.kodadavek.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.kodadavek.DGcolsizes = "40,FILL"
        Me.kodadavek.DGwidth = 400.0!
        Me.kodadavek.DovoliBrezValidacije = True
        Me.kodadavek.lblbackcolor = System.Drawing.SystemColors.Control
        Me.kodadavek.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kodadavek.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.kodadavek.lbltext = ""
        Me.kodadavek.Location = New System.Drawing.Point(219, 106)
        Me.kodadavek.Maxlength = 4
        Me.kodadavek.Name = "kodadavek"
        Me.kodadavek.Size = New System.Drawing.Size(82, 21)
        Me.kodadavek.SQLcn = "GK"
        Me.kodadavek.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.kodadavek.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.kodadavek.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.kodadavek.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.kodadavek.TabIndex = 11
        '
        'kodaprispevki
        '
        Me.kodaprispevki.Bindtext = ""
        Me.kodaprispevki.combobackcolor = System.Drawing.SystemColors.Window
        Me.kodaprispevki.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.kodaprispevki.DGcolsizes = "40,FILL"
        Me.kodaprispevki.DGwidth = 400.0!
        Me.kodaprispevki.DovoliBrezValidacije = True
        Me.kodaprispevki.lblbackcolor = System.Drawing.SystemColors.Control
        Me.kodaprispevki.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kodaprispevki.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.kodaprispevki.lbltext = ""
        Me.kodaprispevki.Location = New System.Drawing.Point(219, 80)
        Me.kodaprispevki.Maxlength = 4
        Me.kodaprispevki.Name = "kodaprispevki"
        Me.kodaprispevki.Size = New System.Drawing.Size(82, 21)
        Me.kodaprispevki.SQLcn = "GK"
        Me.kodaprispevki.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.kodaprispevki.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.kodaprispevki.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.kodaprispevki.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.kodaprispevki.TabIndex = 10
        '
        'Kodamaterialni
        '
        Me.Kodamaterialni.Bindtext = ""
        Me.Kodamaterialni.combobackcolor = System.Drawing.SystemColors.Window
        Me.Kodamaterialni.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Kodamaterialni.DGcolsizes = "40,FILL"
        Me.Kodamaterialni.DGwidth = 400.0!
        Me.Kodamaterialni.DovoliBrezValidacije = True
        Me.Kodamaterialni.lblbackcolor = System.Drawing.SystemColors.Control
        Me.Kodamaterialni.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Kodamaterialni.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.Kodamaterialni.lbltext = ""
        Me.Kodamaterialni.Location = New System.Drawing.Point(219, 56)
        Me.Kodamaterialni.Maxlength = 4
        Me.Kodamaterialni.Name = "Kodamaterialni"
        Me.Kodamaterialni.Size = New System.Drawing.Size(82, 21)
        Me.Kodamaterialni.SQLcn = "GK"
        Me.Kodamaterialni.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.Kodamaterialni.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.Kodamaterialni.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.Kodamaterialni.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.Kodamaterialni.TabIndex = 9
        '
        'ButtonKode
        '
        Me.ButtonKode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonKode.Image = My.Resources.Resources.ZoomHS
        Me.ButtonKode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonKode.Location = New System.Drawing.Point(306, 32)
        Me.ButtonKode.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonKode.Name = "ButtonKode"
        Me.ButtonKode.Size = New System.Drawing.Size(26, 22)
        Me.ButtonKode.TabIndex = 28
        Me.ButtonKode.TabStop = False
        Me.ButtonKode.UseVisualStyleBackColor = True
        '
        'KodaNeto
        '
        Me.KodaNeto.Bindtext = ""
        Me.KodaNeto.combobackcolor = System.Drawing.SystemColors.Window
        Me.KodaNeto.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.KodaNeto.DGcolsizes = "40,FILL"
        Me.KodaNeto.DGwidth = 400.0!
        Me.KodaNeto.DovoliBrezValidacije = True
        Me.KodaNeto.lblbackcolor = System.Drawing.SystemColors.Control
        Me.KodaNeto.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KodaNeto.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.KodaNeto.lbltext = ""
        Me.KodaNeto.Location = New System.Drawing.Point(219, 32)
        Me.KodaNeto.Maxlength = 4
        Me.KodaNeto.Name = "KodaNeto"
        Me.KodaNeto.Size = New System.Drawing.Size(82, 21)
        Me.KodaNeto.SQLcn = "GK"
        Me.KodaNeto.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.KodaNeto.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.KodaNeto.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.KodaNeto.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.KodaNeto.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(135, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Vrste posla:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(216, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Kode namena:"
        '
        'vp11
        '
        Me.vp11.Location = New System.Drawing.Point(138, 208)
        Me.vp11.Name = "vp11"
        Me.vp11.Size = New System.Drawing.Size(75, 20)
        Me.vp11.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(18, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Za DPZ:"
        '
        'Chk1
        '
        Me.Chk1.AutoSize = True
        Me.Chk1.Location = New System.Drawing.Point(26, 315)
        Me.Chk1.Name = "Chk1"
        Me.Chk1.Size = New System.Drawing.Size(64, 17)
        Me.Chk1.TabIndex = 22
        Me.Chk1.TabStop = False
        Me.Chk1.Text = "Za DPZ"
        Me.Chk1.UseVisualStyleBackColor = True
        '
        'Checkdodatki
        '
        Me.Checkdodatki.AutoSize = True
        Me.Checkdodatki.Location = New System.Drawing.Point(197, 361)
        Me.Checkdodatki.Name = "Checkdodatki"
        Me.Checkdodatki.Size = New System.Drawing.Size(99, 17)
        Me.Checkdodatki.TabIndex = 29
        Me.Checkdodatki.TabStop = False
        Me.Checkdodatki.Text = "Vključi dodatke"
        Me.Checkdodatki.UseVisualStyleBackColor = True
        '
        'Checkneto
        '
        Me.Checkneto.AutoSize = True
        Me.Checkneto.Location = New System.Drawing.Point(197, 342)
        Me.Checkneto.Name = "Checkneto"
        Me.Checkneto.Size = New System.Drawing.Size(81, 17)
        Me.Checkneto.TabIndex = 28
        Me.Checkneto.TabStop = False
        Me.Checkneto.Text = "Vključi neto"
        Me.Checkneto.UseVisualStyleBackColor = True
        '
        'CheckMaterialniposebej
        '
        Me.CheckMaterialniposebej.AutoSize = True
        Me.CheckMaterialniposebej.Location = New System.Drawing.Point(197, 297)
        Me.CheckMaterialniposebej.Name = "CheckMaterialniposebej"
        Me.CheckMaterialniposebej.Size = New System.Drawing.Size(144, 17)
        Me.CheckMaterialniposebej.TabIndex = 25
        Me.CheckMaterialniposebej.TabStop = False
        Me.CheckMaterialniposebej.Text = "Materialni stroški posebej"
        Me.CheckMaterialniposebej.UseVisualStyleBackColor = True
        '
        'CheckRefgordol
        '
        Me.CheckRefgordol.AutoSize = True
        Me.CheckRefgordol.Location = New System.Drawing.Point(197, 277)
        Me.CheckRefgordol.Name = "CheckRefgordol"
        Me.CheckRefgordol.Size = New System.Drawing.Size(120, 17)
        Me.CheckRefgordol.TabIndex = 24
        Me.CheckRefgordol.TabStop = False
        Me.CheckRefgordol.Text = "Refundacije gor/dol"
        Me.CheckRefgordol.UseVisualStyleBackColor = True
        '
        'CheckMatgordol
        '
        Me.CheckMatgordol.AutoSize = True
        Me.CheckMatgordol.Location = New System.Drawing.Point(197, 258)
        Me.CheckMatgordol.Name = "CheckMatgordol"
        Me.CheckMatgordol.Size = New System.Drawing.Size(141, 17)
        Me.CheckMatgordol.TabIndex = 23
        Me.CheckMatgordol.TabStop = False
        Me.CheckMatgordol.Text = "Materialni stroški gor/dol"
        Me.CheckMatgordol.UseVisualStyleBackColor = True
        '
        'CheckZaodtegljaje
        '
        Me.CheckZaodtegljaje.AutoSize = True
        Me.CheckZaodtegljaje.Location = New System.Drawing.Point(26, 295)
        Me.CheckZaodtegljaje.Name = "CheckZaodtegljaje"
        Me.CheckZaodtegljaje.Size = New System.Drawing.Size(87, 17)
        Me.CheckZaodtegljaje.TabIndex = 21
        Me.CheckZaodtegljaje.TabStop = False
        Me.CheckZaodtegljaje.Text = "Za odtegljaje"
        Me.CheckZaodtegljaje.UseVisualStyleBackColor = True
        '
        'CheckZaprispevke
        '
        Me.CheckZaprispevke.AutoSize = True
        Me.CheckZaprispevke.Location = New System.Drawing.Point(26, 276)
        Me.CheckZaprispevke.Name = "CheckZaprispevke"
        Me.CheckZaprispevke.Size = New System.Drawing.Size(88, 17)
        Me.CheckZaprispevke.TabIndex = 20
        Me.CheckZaprispevke.TabStop = False
        Me.CheckZaprispevke.Text = "Za prispevke"
        Me.CheckZaprispevke.UseVisualStyleBackColor = True
        '
        'CheckNaracune
        '
        Me.CheckNaracune.AutoSize = True
        Me.CheckNaracune.Location = New System.Drawing.Point(26, 256)
        Me.CheckNaracune.Name = "CheckNaracune"
        Me.CheckNaracune.Size = New System.Drawing.Size(129, 17)
        Me.CheckNaracune.TabIndex = 19
        Me.CheckNaracune.TabStop = False
        Me.CheckNaracune.Text = "Na račune zaposlenih"
        Me.CheckNaracune.UseVisualStyleBackColor = True
        '
        'Checkposeznamih
        '
        Me.Checkposeznamih.AutoSize = True
        Me.Checkposeznamih.Location = New System.Drawing.Point(26, 237)
        Me.Checkposeznamih.Name = "Checkposeznamih"
        Me.Checkposeznamih.Size = New System.Drawing.Size(133, 17)
        Me.Checkposeznamih.TabIndex = 18
        Me.Checkposeznamih.TabStop = False
        Me.Checkposeznamih.Text = "Po seznamih za banke"
        Me.Checkposeznamih.UseVisualStyleBackColor = True
        '
        'VPrefgordol
        '
        Me.VPrefgordol.Location = New System.Drawing.Point(138, 182)
        Me.VPrefgordol.Name = "VPrefgordol"
        Me.VPrefgordol.Size = New System.Drawing.Size(75, 20)
        Me.VPrefgordol.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(18, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Za refundacije gor/dol:"
        '
        'VPmatgordol
        '
        Me.VPmatgordol.Location = New System.Drawing.Point(138, 158)
        Me.VPmatgordol.Name = "VPmatgordol"
        Me.VPmatgordol.Size = New System.Drawing.Size(75, 20)
        Me.VPmatgordol.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(18, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Za materialne gor/dol:"
        '
        'VPodtegljaji
        '
        Me.VPodtegljaji.Location = New System.Drawing.Point(138, 132)
        Me.VPodtegljaji.Name = "VPodtegljaji"
        Me.VPodtegljaji.Size = New System.Drawing.Size(75, 20)
        Me.VPodtegljaji.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(18, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Za odtegljaje:"
        '
        'VPdavek
        '
        Me.VPdavek.Location = New System.Drawing.Point(138, 106)
        Me.VPdavek.Name = "VPdavek"
        Me.VPdavek.Size = New System.Drawing.Size(75, 20)
        Me.VPdavek.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(18, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Za davek:"
        '
        'VPprispevki
        '
        Me.VPprispevki.Location = New System.Drawing.Point(138, 81)
        Me.VPprispevki.Name = "VPprispevki"
        Me.VPprispevki.Size = New System.Drawing.Size(75, 20)
        Me.VPprispevki.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(18, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Za prispevke:"
        '
        'VPmaterialni
        '
        Me.VPmaterialni.Location = New System.Drawing.Point(138, 57)
        Me.VPmaterialni.Name = "VPmaterialni"
        Me.VPmaterialni.Size = New System.Drawing.Size(75, 20)
        Me.VPmaterialni.TabIndex = 1
        '
        'VPneto
        '
        Me.VPneto.Location = New System.Drawing.Point(138, 33)
        Me.VPneto.Name = "VPneto"
        Me.VPneto.Size = New System.Drawing.Size(75, 20)
        Me.VPneto.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(18, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Za materialne stroške:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(18, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Za neto plačo:"
        '
        'gumbpotrdi
        '
        Me.gumbpotrdi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gumbpotrdi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gumbpotrdi.Location = New System.Drawing.Point(274, 637)
        Me.gumbpotrdi.Name = "gumbpotrdi"
        Me.gumbpotrdi.Size = New System.Drawing.Size(78, 41)
        Me.gumbpotrdi.TabIndex = 31
        Me.gumbpotrdi.Text = "Shrani"
        Me.gumbpotrdi.UseVisualStyleBackColor = True
        '
        'gumbpreklici
        '
        Me.gumbpreklici.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gumbpreklici.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gumbpreklici.Location = New System.Drawing.Point(178, 637)
        Me.gumbpreklici.Name = "gumbpreklici"
        Me.gumbpreklici.Size = New System.Drawing.Size(78, 41)
        Me.gumbpreklici.TabIndex = 32
        Me.gumbpreklici.Text = "Prekliči"
        Me.gumbpreklici.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Plačilni nalogi"
        '
        'sifvnosnastavitev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 684)
        Me.Controls.Add(Me.gumbpotrdi)
        Me.Controls.Add(Me.gumbpreklici)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "sifvnosnastavitev"
        Me.Text = "Nastavitve"
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gumbpotrdi As System.Windows.Forms.Button
    Friend WithEvents gumbpreklici As System.Windows.Forms.Button
    Friend WithEvents VPmaterialni As System.Windows.Forms.TextBox
    Friend WithEvents VPneto As System.Windows.Forms.TextBox
    Friend WithEvents CheckMaterialniposebej As System.Windows.Forms.CheckBox
    Friend WithEvents CheckRefgordol As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMatgordol As System.Windows.Forms.CheckBox
    Friend WithEvents CheckZaodtegljaje As System.Windows.Forms.CheckBox
    Friend WithEvents CheckZaprispevke As System.Windows.Forms.CheckBox
    Friend WithEvents CheckNaracune As System.Windows.Forms.CheckBox
    Friend WithEvents Checkposeznamih As System.Windows.Forms.CheckBox
    Friend WithEvents VPrefgordol As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VPmatgordol As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VPodtegljaji As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VPdavek As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VPprispevki As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Checkdodatki As System.Windows.Forms.CheckBox
    Friend WithEvents Checkneto As System.Windows.Forms.CheckBox
    Friend WithEvents vp11 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents vp12 As CYTELIO.DGcombobox
    Friend WithEvents kodarefgordol As CYTELIO.DGcombobox
    Friend WithEvents kodamatgordol As CYTELIO.DGcombobox
    Friend WithEvents kodaodtegljaji As CYTELIO.DGcombobox
    Friend WithEvents kodadavek As CYTELIO.DGcombobox
    Friend WithEvents kodaprispevki As CYTELIO.DGcombobox
    Friend WithEvents Kodamaterialni As CYTELIO.DGcombobox
    Friend WithEvents ButtonKode As System.Windows.Forms.Button
    Friend WithEvents KodaNeto As CYTELIO.DGcombobox
    Friend WithEvents Chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dob3durs As System.Windows.Forms.TextBox
    Friend WithEvents dob2durs As System.Windows.Forms.TextBox
    Friend WithEvents dob1durs As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DavcnaPO As System.Windows.Forms.TextBox
    Friend WithEvents NaslovPO As System.Windows.Forms.TextBox
    Friend WithEvents NazivPO As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Chkdeldoba As System.Windows.Forms.CheckBox
    Friend WithEvents Chkdopust As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
