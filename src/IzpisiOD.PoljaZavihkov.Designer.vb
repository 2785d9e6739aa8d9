Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()

        '
        'UCDatumodZbir
        '
        Me.UCDatumodZbir.Tag = ""
        Me.UCDatumodZbir.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumodZbir.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumodZbir.Value = Nothing
        '
        'placilo
        '
        Me.placilo.Location = New System.Drawing.Point(144, 22)
        Me.placilo.Name = "placilo"
        Me.placilo.NUMFormat = "##0"
        Me.placilo.Size = New System.Drawing.Size(36, 20)
        Me.placilo.TabIndex = 1
        Me.placilo.Text = "0"
        Me.placilo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.placilo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Procentprispevkov
        '
        Me.Procentprispevkov.Location = New System.Drawing.Point(19, 21)
        Me.Procentprispevkov.Name = "Procentprispevkov"
        Me.Procentprispevkov.Size = New System.Drawing.Size(44, 20)
        Me.Procentprispevkov.TabIndex = 0
        Me.Procentprispevkov.Text = "0,00"
        Me.Procentprispevkov.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Procentprispevkov.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Izplacilo
        '
        Me.Izplacilo.Location = New System.Drawing.Point(111, 22)
        Me.Izplacilo.Name = "Izplacilo"
        Me.Izplacilo.NUMFormat = "##0"
        Me.Izplacilo.Size = New System.Drawing.Size(36, 20)
        Me.Izplacilo.TabIndex = 0
        Me.Izplacilo.Text = "0"
        Me.Izplacilo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Izplacilo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Datumdorek
        '
        Me.Datumdorek.Location = New System.Drawing.Point(299, 22)
        Me.Datumdorek.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Datumdorek.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Datumdorek.Name = "Datumdorek"
        Me.Datumdorek.Size = New System.Drawing.Size(89, 22)
        Me.Datumdorek.TabIndex = 2
        Me.Datumdorek.Tag = ""
        Me.Datumdorek.textbackcolor = System.Drawing.SystemColors.Window
        Me.Datumdorek.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Datumdorek.Value = Nothing
        '
        'datumodRek
        '
        Me.datumodRek.Location = New System.Drawing.Point(179, 22)
        Me.datumodRek.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datumodRek.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datumodRek.Name = "datumodRek"
        Me.datumodRek.Size = New System.Drawing.Size(89, 22)
        Me.datumodRek.TabIndex = 1
        Me.datumodRek.Tag = ""
        Me.datumodRek.textbackcolor = System.Drawing.SystemColors.Window
        Me.datumodRek.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datumodRek.Value = Nothing
        '
        'UCdateRekp
        '
        Me.UCdateRekp.Location = New System.Drawing.Point(452, 26)
        Me.UCdateRekp.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateRekp.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateRekp.Name = "UCdateRekp"
        Me.UCdateRekp.Size = New System.Drawing.Size(89, 22)
        Me.UCdateRekp.TabIndex = 2
        Me.UCdateRekp.Tag = ""
        Me.UCdateRekp.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateRekp.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateRekp.Value = Nothing
        '
        'UCdateReki
        '
        Me.UCdateReki.Location = New System.Drawing.Point(267, 26)
        Me.UCdateReki.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateReki.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateReki.Name = "UCdateReki"
        Me.UCdateReki.Size = New System.Drawing.Size(89, 22)
        Me.UCdateReki.TabIndex = 1
        Me.UCdateReki.Tag = ""
        Me.UCdateReki.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateReki.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateReki.Value = Nothing
        '
        'UCdateReko
        '
        Me.UCdateReko.AutoSize = True
        Me.UCdateReko.Location = New System.Drawing.Point(95, 26)
        Me.UCdateReko.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateReko.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateReko.Name = "UCdateReko"
        Me.UCdateReko.Size = New System.Drawing.Size(89, 22)
        Me.UCdateReko.TabIndex = 0
        Me.UCdateReko.Tag = ""
        Me.UCdateReko.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateReko.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateReko.Value = Nothing
        '
        'Zap1rek
        '
        Me.Zap1rek.AutoSize = True
        Me.Zap1rek.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1rek.Bindtext = ""
        Me.Zap1rek.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1rek.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1rek.DGcolsizes = "80,fill"
        Me.Zap1rek.DGwidth = 0.0!
        Me.Zap1rek.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1rek.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1rek.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1rek.lbltext = ""
        Me.Zap1rek.Location = New System.Drawing.Point(41, 47)
        Me.Zap1rek.Name = "Zap1rek"
        Me.Zap1rek.Size = New System.Drawing.Size(418, 22)
        Me.Zap1rek.SQLcn = "OD"
        Me.Zap1rek.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.Zap1rek.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1rek.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.Zap1rek.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1rek.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1rek.TabIndex = 1
        Me.Zap1rek.Tag = ""
        Me.Zap1rek.textsize = 80.0!
        '
        'Zap0Rek
        '
        Me.Zap0Rek.AutoSize = True
        Me.Zap0Rek.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0Rek.Bindtext = ""
        Me.Zap0Rek.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0Rek.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0Rek.DGcolsizes = "80,fill"
        Me.Zap0Rek.DGwidth = 0.0!
        Me.Zap0Rek.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0Rek.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0Rek.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0Rek.lbltext = ""
        Me.Zap0Rek.Location = New System.Drawing.Point(41, 19)
        Me.Zap0Rek.Name = "Zap0Rek"
        Me.Zap0Rek.Size = New System.Drawing.Size(418, 22)
        Me.Zap0Rek.SQLcn = "OD"
        Me.Zap0Rek.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0Rek.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0Rek.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap0Rek.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0Rek.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0Rek.TabIndex = 0
        Me.Zap0Rek.Tag = ""
        Me.Zap0Rek.textsize = 80.0!
        '
        'StrmDoRek
        '
        Me.StrmDoRek.AutoSize = True
        Me.StrmDoRek.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmDoRek.Bindtext = ""
        Me.StrmDoRek.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmDoRek.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmDoRek.DGcolsizes = "80,fill"
        Me.StrmDoRek.DGwidth = 0.0!
        Me.StrmDoRek.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmDoRek.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmDoRek.lblforecolor = System.Drawing.Color.Navy
        Me.StrmDoRek.lbltext = ""
        Me.StrmDoRek.Location = New System.Drawing.Point(41, 47)
        Me.StrmDoRek.Name = "StrmDoRek"
        Me.StrmDoRek.Size = New System.Drawing.Size(418, 22)
        Me.StrmDoRek.SQLcn = "WIS"
        Me.StrmDoRek.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmDoRek.SQLvalid = "Select nalog,  opis from nalogi where nalog = '#Text#'"
        Me.StrmDoRek.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmDoRek.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmDoRek.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmDoRek.TabIndex = 1
        Me.StrmDoRek.Tag = ""
        Me.StrmDoRek.textsize = 100.0!
        '
        'StrmOdRek
        '
        Me.StrmOdRek.AutoSize = True
        Me.StrmOdRek.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmOdRek.Bindtext = ""
        Me.StrmOdRek.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmOdRek.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmOdRek.DGcolsizes = "80,fill"
        Me.StrmOdRek.DGwidth = 0.0!
        Me.StrmOdRek.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmOdRek.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmOdRek.lblforecolor = System.Drawing.Color.Navy
        Me.StrmOdRek.lbltext = ""
        Me.StrmOdRek.Location = New System.Drawing.Point(41, 19)
        Me.StrmOdRek.Name = "StrmOdRek"
        Me.StrmOdRek.Size = New System.Drawing.Size(418, 22)
        Me.StrmOdRek.SQLcn = "WIS"
        Me.StrmOdRek.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmOdRek.SQLvalid = "Select nalog,  opis from nalogi where nalog  = '#Text#'"
        Me.StrmOdRek.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmOdRek.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmOdRek.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmOdRek.TabIndex = 0
        Me.StrmOdRek.Tag = ""
        Me.StrmOdRek.textsize = 100.0!
        '
        'zapizplacila
        '
        Me.zapizplacila.Location = New System.Drawing.Point(165, 81)
        Me.zapizplacila.Name = "zapizplacila"
        Me.zapizplacila.Size = New System.Drawing.Size(87, 20)
        Me.zapizplacila.TabIndex = 3
        Me.zapizplacila.Text = "0,00"
        Me.zapizplacila.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.zapizplacila.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'skupstdeli
        '
        Me.skupstdeli.Location = New System.Drawing.Point(165, 58)
        Me.skupstdeli.Name = "skupstdeli"
        Me.skupstdeli.Size = New System.Drawing.Size(87, 20)
        Me.skupstdeli.TabIndex = 2
        Me.skupstdeli.Text = "0,00"
        Me.skupstdeli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.skupstdeli.Value = New Decimal(New Integer() {0, 0, 0, 131072})

        '
        'Skupstdelk
        '
        Me.Skupstdelk.Location = New System.Drawing.Point(165, 35)
        Me.Skupstdelk.Name = "Skupstdelk"
        Me.Skupstdelk.Size = New System.Drawing.Size(87, 20)
        Me.Skupstdelk.TabIndex = 1
        Me.Skupstdelk.Text = "0,00"
        Me.Skupstdelk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Skupstdelk.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'znesekreg
        '
        Me.znesekreg.Location = New System.Drawing.Point(165, 12)
        Me.znesekreg.Name = "znesekreg"
        Me.znesekreg.Size = New System.Drawing.Size(87, 20)
        Me.znesekreg.TabIndex = 0
        Me.znesekreg.Text = "0,00"
        Me.znesekreg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.znesekreg.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Stdel
        '
        Me.Stdel.Location = New System.Drawing.Point(165, 31)
        Me.Stdel.Name = "Stdel"
        Me.Stdel.Size = New System.Drawing.Size(87, 20)
        Me.Stdel.TabIndex = 2
        Me.Stdel.Text = "0,00"
        Me.Stdel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Stdel.Value = New Decimal(New Integer() {0, 0, 0, 131072})

        '
        'Stur
        '
        Me.Stur.Location = New System.Drawing.Point(10, 31)
        Me.Stur.Name = "Stur"
        Me.Stur.Size = New System.Drawing.Size(48, 20)
        Me.Stur.TabIndex = 0
        Me.Stur.Text = "0,00"
        Me.Stur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Stur.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'minznesek
        '
        Me.minznesek.Location = New System.Drawing.Point(69, 31)
        Me.minznesek.Name = "minznesek"
        Me.minznesek.Size = New System.Drawing.Size(87, 20)
        Me.minznesek.TabIndex = 1
        Me.minznesek.Text = "0,00"
        Me.minznesek.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.minznesek.Value = New Decimal(New Integer() {0, 0, 0, 131072})

        '
        'UCdateAjpesI
        '
        Me.UCdateAjpesI.Location = New System.Drawing.Point(274, 25)
        Me.UCdateAjpesI.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateAjpesI.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateAjpesI.Name = "UCdateAjpesI"
        Me.UCdateAjpesI.Size = New System.Drawing.Size(89, 22)
        Me.UCdateAjpesI.TabIndex = 1
        Me.UCdateAjpesI.Tag = ""
        Me.UCdateAjpesI.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateAjpesI.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateAjpesI.Value = Nothing
        '
        'UCdateAjpesO
        '
        Me.UCdateAjpesO.AutoSize = True
        Me.UCdateAjpesO.Location = New System.Drawing.Point(95, 26)
        Me.UCdateAjpesO.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateAjpesO.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateAjpesO.Name = "UCdateAjpesO"
        Me.UCdateAjpesO.Size = New System.Drawing.Size(89, 22)
        Me.UCdateAjpesO.TabIndex = 0
        Me.UCdateAjpesO.Tag = ""
        Me.UCdateAjpesO.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateAjpesO.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateAjpesO.Value = Nothing
        '
        'Zap1Ajpes
        '
        Me.Zap1Ajpes.AutoSize = True
        Me.Zap1Ajpes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1Ajpes.Bindtext = ""
        Me.Zap1Ajpes.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1Ajpes.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1Ajpes.DGcolsizes = "80,fill"
        Me.Zap1Ajpes.DGwidth = 0.0!
        Me.Zap1Ajpes.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1Ajpes.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1Ajpes.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1Ajpes.lbltext = ""
        Me.Zap1Ajpes.Location = New System.Drawing.Point(41, 41)
        Me.Zap1Ajpes.Name = "Zap1Ajpes"
        Me.Zap1Ajpes.Size = New System.Drawing.Size(418, 22)
        Me.Zap1Ajpes.SQLcn = "OD"
        Me.Zap1Ajpes.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.Zap1Ajpes.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1Ajpes.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap1Ajpes.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1Ajpes.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1Ajpes.TabIndex = 7
        Me.Zap1Ajpes.Tag = ""
        Me.Zap1Ajpes.textsize = 80.0!
        '
        'Zap0Ajpes
        '
        Me.Zap0Ajpes.AutoSize = True
        Me.Zap0Ajpes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0Ajpes.Bindtext = ""
        Me.Zap0Ajpes.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0Ajpes.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0Ajpes.DGcolsizes = "80,fill"
        Me.Zap0Ajpes.DGwidth = 0.0!
        Me.Zap0Ajpes.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0Ajpes.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0Ajpes.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0Ajpes.lbltext = ""
        Me.Zap0Ajpes.Location = New System.Drawing.Point(41, 14)
        Me.Zap0Ajpes.Name = "Zap0Ajpes"
        Me.Zap0Ajpes.Size = New System.Drawing.Size(418, 22)
        Me.Zap0Ajpes.SQLcn = "OD"
        Me.Zap0Ajpes.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0Ajpes.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0Ajpes.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap0Ajpes.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0Ajpes.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0Ajpes.TabIndex = 0
        Me.Zap0Ajpes.Tag = ""
        Me.Zap0Ajpes.textsize = 80.0!
        '
        'StrmDoAjpes
        '
        Me.StrmDoAjpes.AutoSize = True
        Me.StrmDoAjpes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmDoAjpes.Bindtext = ""
        Me.StrmDoAjpes.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmDoAjpes.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmDoAjpes.DGcolsizes = "80,fill"
        Me.StrmDoAjpes.DGwidth = 0.0!
        Me.StrmDoAjpes.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmDoAjpes.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmDoAjpes.lblforecolor = System.Drawing.Color.Navy
        Me.StrmDoAjpes.lbltext = ""
        Me.StrmDoAjpes.Location = New System.Drawing.Point(41, 40)
        Me.StrmDoAjpes.Name = "StrmDoAjpes"
        Me.StrmDoAjpes.Size = New System.Drawing.Size(418, 22)
        Me.StrmDoAjpes.SQLcn = "WIS"
        Me.StrmDoAjpes.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmDoAjpes.SQLvalid = "Select nalog,  opis from nalogi where nalog = '#Text#'"
        Me.StrmDoAjpes.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmDoAjpes.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmDoAjpes.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmDoAjpes.TabIndex = 1
        Me.StrmDoAjpes.Tag = ""
        Me.StrmDoAjpes.textsize = 100.0!
        '
        'StrmOdAjpes
        '
        Me.StrmOdAjpes.AutoSize = True
        Me.StrmOdAjpes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmOdAjpes.Bindtext = ""
        Me.StrmOdAjpes.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmOdAjpes.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmOdAjpes.DGcolsizes = "80,fill"
        Me.StrmOdAjpes.DGwidth = 0.0!
        Me.StrmOdAjpes.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmOdAjpes.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmOdAjpes.lblforecolor = System.Drawing.Color.Navy
        Me.StrmOdAjpes.lbltext = ""
        Me.StrmOdAjpes.Location = New System.Drawing.Point(41, 14)
        Me.StrmOdAjpes.Name = "StrmOdAjpes"
        Me.StrmOdAjpes.Size = New System.Drawing.Size(418, 22)
        Me.StrmOdAjpes.SQLcn = "WIS"
        Me.StrmOdAjpes.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmOdAjpes.SQLvalid = "Select nalog,  opis from nalogi where nalog  = '#Text#'"
        Me.StrmOdAjpes.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmOdAjpes.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmOdAjpes.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmOdAjpes.TabIndex = 0
        Me.StrmOdAjpes.Tag = ""
        Me.StrmOdAjpes.textsize = 100.0!
        '
        'BankaVirmando
        '
        Me.BankaVirmando.AutoSize = True
        Me.BankaVirmando.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BankaVirmando.Bindtext = ""
        Me.BankaVirmando.combobackcolor = System.Drawing.SystemColors.Window
        Me.BankaVirmando.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.BankaVirmando.DGcolsizes = "50,200,70,100"
        Me.BankaVirmando.DGwidth = 0.0!
        Me.BankaVirmando.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BankaVirmando.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BankaVirmando.lblforecolor = System.Drawing.Color.Navy
        Me.BankaVirmando.lbltext = ""
        Me.BankaVirmando.Location = New System.Drawing.Point(41, 47)
        Me.BankaVirmando.Name = "BankaVirmando"
        Me.BankaVirmando.Size = New System.Drawing.Size(482, 22)
        Me.BankaVirmando.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.BankaVirmando.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.BankaVirmando.SQLwherenum = "idepa>='#Text#'   order by idepa"
        Me.BankaVirmando.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.BankaVirmando.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.BankaVirmando.TabIndex = 1
        Me.BankaVirmando.Tag = ""
        Me.BankaVirmando.textsize = 80.0!
        '
        'BankaVirmanod
        '
        Me.BankaVirmanod.AutoSize = True
        Me.BankaVirmanod.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BankaVirmanod.Bindtext = ""
        Me.BankaVirmanod.combobackcolor = System.Drawing.SystemColors.Window
        Me.BankaVirmanod.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.BankaVirmanod.DGcolsizes = "50,200,70,100"
        Me.BankaVirmanod.DGwidth = 0.0!
        Me.BankaVirmanod.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BankaVirmanod.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BankaVirmanod.lblforecolor = System.Drawing.Color.Navy
        Me.BankaVirmanod.lbltext = ""
        Me.BankaVirmanod.Location = New System.Drawing.Point(41, 19)
        Me.BankaVirmanod.Name = "BankaVirmanod"
        Me.BankaVirmanod.Size = New System.Drawing.Size(482, 22)
        Me.BankaVirmanod.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.BankaVirmanod.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.BankaVirmanod.SQLwherenum = "idepa>='#Text#'   order by idepa"
        Me.BankaVirmanod.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.BankaVirmanod.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.BankaVirmanod.TabIndex = 0
        Me.BankaVirmanod.Tag = ""
        Me.BankaVirmanod.textsize = 80.0!
        '
        'UCdateVirmanP
        '
        Me.UCdateVirmanP.Location = New System.Drawing.Point(463, 26)
        Me.UCdateVirmanP.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmanP.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmanP.Name = "UCdateVirmanP"
        Me.UCdateVirmanP.Size = New System.Drawing.Size(89, 22)
        Me.UCdateVirmanP.TabIndex = 2
        Me.UCdateVirmanP.Tag = ""
        Me.UCdateVirmanP.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateVirmanP.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateVirmanP.Value = Nothing
        '
        'UCdateVirmani
        '
        Me.UCdateVirmani.Location = New System.Drawing.Point(270, 26)
        Me.UCdateVirmani.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmani.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmani.Name = "UCdateVirmani"
        Me.UCdateVirmani.Size = New System.Drawing.Size(89, 22)
        Me.UCdateVirmani.TabIndex = 1
        Me.UCdateVirmani.Tag = ""
        Me.UCdateVirmani.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateVirmani.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateVirmani.Value = Nothing
        '
        'UCdateVirmano
        '
        Me.UCdateVirmano.AutoSize = True
        Me.UCdateVirmano.Location = New System.Drawing.Point(95, 26)
        Me.UCdateVirmano.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmano.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateVirmano.Name = "UCdateVirmano"
        Me.UCdateVirmano.Size = New System.Drawing.Size(89, 22)
        Me.UCdateVirmano.TabIndex = 0
        Me.UCdateVirmano.Tag = ""
        Me.UCdateVirmano.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateVirmano.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateVirmano.Value = Nothing
        '
        'ZapVirman1
        '
        Me.ZapVirman1.AutoSize = True
        Me.ZapVirman1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ZapVirman1.Bindtext = ""
        Me.ZapVirman1.combobackcolor = System.Drawing.SystemColors.Window
        Me.ZapVirman1.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.ZapVirman1.DGcolsizes = "80,fill"
        Me.ZapVirman1.DGwidth = 0.0!
        Me.ZapVirman1.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ZapVirman1.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZapVirman1.lblforecolor = System.Drawing.Color.Navy
        Me.ZapVirman1.lbltext = ""
        Me.ZapVirman1.Location = New System.Drawing.Point(41, 47)
        Me.ZapVirman1.Name = "ZapVirman1"
        Me.ZapVirman1.Size = New System.Drawing.Size(482, 22)
        Me.ZapVirman1.SQLcn = "OD"
        Me.ZapVirman1.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.ZapVirman1.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.ZapVirman1.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.ZapVirman1.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.ZapVirman1.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.ZapVirman1.TabIndex = 7
        Me.ZapVirman1.Tag = ""
        Me.ZapVirman1.textsize = 80.0!
        '
        'ZapVirman0
        '
        Me.ZapVirman0.AutoSize = True
        Me.ZapVirman0.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ZapVirman0.Bindtext = ""
        Me.ZapVirman0.combobackcolor = System.Drawing.SystemColors.Window
        Me.ZapVirman0.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.ZapVirman0.DGcolsizes = "80,fill"
        Me.ZapVirman0.DGwidth = 0.0!
        Me.ZapVirman0.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ZapVirman0.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZapVirman0.lblforecolor = System.Drawing.Color.Navy
        Me.ZapVirman0.lbltext = ""
        Me.ZapVirman0.Location = New System.Drawing.Point(41, 19)
        Me.ZapVirman0.Name = "ZapVirman0"
        Me.ZapVirman0.Size = New System.Drawing.Size(482, 22)
        Me.ZapVirman0.SQLcn = "OD"
        Me.ZapVirman0.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.ZapVirman0.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.ZapVirman0.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.ZapVirman0.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.ZapVirman0.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.ZapVirman0.TabIndex = 0
        Me.ZapVirman0.Tag = ""
        Me.ZapVirman0.textsize = 80.0!
        '
        'Datumk
        '
        Me.Datumk.Location = New System.Drawing.Point(282, 28)
        Me.Datumk.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Datumk.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Datumk.Name = "Datumk"
        Me.Datumk.Size = New System.Drawing.Size(89, 22)
        Me.Datumk.TabIndex = 1
        Me.Datumk.Tag = ""
        Me.Datumk.textbackcolor = System.Drawing.SystemColors.Window
        Me.Datumk.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Datumk.Value = Nothing
        '
        'UCdateTemeljnicao
        '
        Me.UCdateTemeljnicao.AutoSize = True
        Me.UCdateTemeljnicao.Location = New System.Drawing.Point(95, 26)
        Me.UCdateTemeljnicao.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateTemeljnicao.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateTemeljnicao.Name = "UCdateTemeljnicao"
        Me.UCdateTemeljnicao.Size = New System.Drawing.Size(89, 22)
        Me.UCdateTemeljnicao.TabIndex = 0
        Me.UCdateTemeljnicao.Tag = ""
        Me.UCdateTemeljnicao.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateTemeljnicao.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateTemeljnicao.Value = Nothing
        '
        'BankaDo
        '
        Me.BankaDo.AutoSize = True
        Me.BankaDo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BankaDo.Bindtext = ""
        Me.BankaDo.combobackcolor = System.Drawing.SystemColors.Window
        Me.BankaDo.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.BankaDo.DGcolsizes = "50,200,70,100"
        Me.BankaDo.DGwidth = 0.0!
        Me.BankaDo.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BankaDo.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BankaDo.lblforecolor = System.Drawing.Color.Navy
        Me.BankaDo.lbltext = ""
        Me.BankaDo.Location = New System.Drawing.Point(41, 47)
        Me.BankaDo.Name = "BankaDo"
        Me.BankaDo.Size = New System.Drawing.Size(482, 22)
        Me.BankaDo.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.BankaDo.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.BankaDo.SQLwherenum = "idepa>='#Text#'   order by idepa"
        Me.BankaDo.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.BankaDo.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.BankaDo.TabIndex = 1
        Me.BankaDo.Tag = ""
        Me.BankaDo.textsize = 80.0!
        '
        'BankaOd
        '
        Me.BankaOd.AutoSize = True
        Me.BankaOd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BankaOd.Bindtext = ""
        Me.BankaOd.combobackcolor = System.Drawing.SystemColors.Window
        Me.BankaOd.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.BankaOd.DGcolsizes = "50,200,70,100"
        Me.BankaOd.DGwidth = 0.0!
        Me.BankaOd.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BankaOd.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BankaOd.lblforecolor = System.Drawing.Color.Navy
        Me.BankaOd.lbltext = ""
        Me.BankaOd.Location = New System.Drawing.Point(41, 19)
        Me.BankaOd.Name = "BankaOd"
        Me.BankaOd.Size = New System.Drawing.Size(482, 22)
        Me.BankaOd.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.BankaOd.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.BankaOd.SQLwherenum = "idepa>='#Text#'   order by idepa"
        Me.BankaOd.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.BankaOd.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.BankaOd.TabIndex = 0
        Me.BankaOd.Tag = ""
        Me.BankaOd.textsize = 80.0!
        '
        'UCdateBankeI
        '
        Me.UCdateBankeI.Location = New System.Drawing.Point(270, 26)
        Me.UCdateBankeI.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateBankeI.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateBankeI.Name = "UCdateBankeI"
        Me.UCdateBankeI.Size = New System.Drawing.Size(89, 22)
        Me.UCdateBankeI.TabIndex = 1
        Me.UCdateBankeI.Tag = ""
        Me.UCdateBankeI.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateBankeI.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateBankeI.Value = Nothing
        '
        'UCdateBankeO
        '
        Me.UCdateBankeO.AutoSize = True
        Me.UCdateBankeO.Location = New System.Drawing.Point(95, 26)
        Me.UCdateBankeO.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdateBankeO.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdateBankeO.Name = "UCdateBankeO"
        Me.UCdateBankeO.Size = New System.Drawing.Size(89, 22)
        Me.UCdateBankeO.TabIndex = 0
        Me.UCdateBankeO.Tag = ""
        Me.UCdateBankeO.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdateBankeO.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdateBankeO.Value = Nothing
        '
        'EnotaM4
        '
        Me.EnotaM4.AutoSize = True
        Me.EnotaM4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.EnotaM4.Bindtext = ""
        Me.EnotaM4.combobackcolor = System.Drawing.SystemColors.Window
        Me.EnotaM4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.EnotaM4.DGcolsizes = "80,fill"
        Me.EnotaM4.DGwidth = 0.0!
        Me.EnotaM4.DovoliBrezValidacije = True
        Me.EnotaM4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.EnotaM4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.EnotaM4.lblforecolor = System.Drawing.Color.Navy
        Me.EnotaM4.lbltext = ""
        Me.EnotaM4.Location = New System.Drawing.Point(41, 19)
        Me.EnotaM4.Name = "EnotaM4"
        Me.EnotaM4.Size = New System.Drawing.Size(484, 22)
        Me.EnotaM4.SQLcn = "WOD"
        Me.EnotaM4.SQLdropdown = "Select sifra as [Šifra], Naziv from enote"
        Me.EnotaM4.SQLvalid = "Select sifra,naziv from enote where sifra = '#Text#'"
        Me.EnotaM4.SQLwherenum = "sifra like '%#Text#%' ORDER BY sifra"
        Me.EnotaM4.sqlwherestring = "naziv like '%#Text#%' ORDER BY naziv"
        Me.EnotaM4.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
        Me.EnotaM4.TabIndex = 0
        Me.EnotaM4.Tag = ""
        Me.EnotaM4.textsize = 50.0!
        '
        'LetniskladM4
        '
        Me.LetniskladM4.Location = New System.Drawing.Point(90, 75)
        Me.LetniskladM4.Name = "LetniskladM4"
        Me.LetniskladM4.Size = New System.Drawing.Size(73, 20)
        Me.LetniskladM4.TabIndex = 3
        Me.LetniskladM4.Text = "0,00"
        Me.LetniskladM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LetniskladM4.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'UrnatedenM4
        '
        Me.UrnatedenM4.Location = New System.Drawing.Point(90, 49)
        Me.UrnatedenM4.Name = "UrnatedenM4"
        Me.UrnatedenM4.Size = New System.Drawing.Size(73, 20)
        Me.UrnatedenM4.TabIndex = 2
        Me.UrnatedenM4.Text = "40,00"
        Me.UrnatedenM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UrnatedenM4.Value = New Decimal(New Integer() {4000, 0, 0, 131072})
        '
        'Zap1M4
        '
        Me.Zap1M4.AutoSize = True
        Me.Zap1M4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1M4.Bindtext = ""
        Me.Zap1M4.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1M4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1M4.DGcolsizes = "80,fill"
        Me.Zap1M4.DGwidth = 0.0!
        Me.Zap1M4.DovoliBrezValidacije = True
        Me.Zap1M4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1M4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1M4.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1M4.lbltext = ""
        Me.Zap1M4.Location = New System.Drawing.Point(41, 47)
        Me.Zap1M4.Name = "Zap1M4"
        Me.Zap1M4.Size = New System.Drawing.Size(483, 22)
        Me.Zap1M4.SQLcn = "OD"
        Me.Zap1M4.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.Zap1M4.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1M4.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.Zap1M4.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1M4.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1M4.TabIndex = 1
        Me.Zap1M4.Tag = ""
        Me.Zap1M4.textsize = 80.0!
        '
        'Zap0M4
        '
        Me.Zap0M4.AutoSize = True
        Me.Zap0M4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0M4.Bindtext = ""
        Me.Zap0M4.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0M4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0M4.DGcolsizes = "80,fill"
        Me.Zap0M4.DGwidth = 0.0!
        Me.Zap0M4.DovoliBrezValidacije = True
        Me.Zap0M4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0M4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0M4.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0M4.lbltext = ""
        Me.Zap0M4.Location = New System.Drawing.Point(41, 19)
        Me.Zap0M4.Name = "Zap0M4"
        Me.Zap0M4.Size = New System.Drawing.Size(483, 22)
        Me.Zap0M4.SQLcn = "OD"
        Me.Zap0M4.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0M4.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0M4.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.Zap0M4.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0M4.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0M4.TabIndex = 0
        Me.Zap0M4.Tag = ""
        Me.Zap0M4.textsize = 80.0!
        '
        'StrmDoM4
        '
        Me.StrmDoM4.AutoSize = True
        Me.StrmDoM4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmDoM4.Bindtext = ""
        Me.StrmDoM4.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmDoM4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmDoM4.DGcolsizes = "80,fill"
        Me.StrmDoM4.DGwidth = 0.0!
        Me.StrmDoM4.DovoliBrezValidacije = True
        Me.StrmDoM4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmDoM4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmDoM4.lblforecolor = System.Drawing.Color.Navy
        Me.StrmDoM4.lbltext = ""
        Me.StrmDoM4.Location = New System.Drawing.Point(41, 47)
        Me.StrmDoM4.Name = "StrmDoM4"
        Me.StrmDoM4.Size = New System.Drawing.Size(483, 22)
        Me.StrmDoM4.SQLcn = "WIS"
        Me.StrmDoM4.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmDoM4.SQLvalid = "Select nalog,  opis from nalogi where nalog  ='#Text#'"
        Me.StrmDoM4.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmDoM4.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmDoM4.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmDoM4.TabIndex = 1
        Me.StrmDoM4.Tag = ""
        Me.StrmDoM4.textsize = 100.0!
        '
        'StrmOdM4
        '
        Me.StrmOdM4.AutoSize = True
        Me.StrmOdM4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmOdM4.Bindtext = ""
        Me.StrmOdM4.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmOdM4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmOdM4.DGcolsizes = "80,fill"
        Me.StrmOdM4.DGwidth = 0.0!
        Me.StrmOdM4.DovoliBrezValidacije = True
        Me.StrmOdM4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmOdM4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmOdM4.lblforecolor = System.Drawing.Color.Navy
        Me.StrmOdM4.lbltext = ""
        Me.StrmOdM4.Location = New System.Drawing.Point(41, 19)
        Me.StrmOdM4.Name = "StrmOdM4"
        Me.StrmOdM4.Size = New System.Drawing.Size(483, 22)
        Me.StrmOdM4.SQLcn = "WIS"
        Me.StrmOdM4.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmOdM4.SQLvalid = "Select nalog,  opis from nalogi where nalog = '#Text#'"
        Me.StrmOdM4.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmOdM4.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmOdM4.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmOdM4.TabIndex = 0
        Me.StrmOdM4.Tag = ""
        Me.StrmOdM4.textsize = 100.0!
        '
        'UCdatumDoM4
        '
        Me.UCdatumDoM4.Location = New System.Drawing.Point(158, 19)
        Me.UCdatumDoM4.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumDoM4.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumDoM4.Name = "UCdatumDoM4"
        Me.UCdatumDoM4.Size = New System.Drawing.Size(89, 22)
        Me.UCdatumDoM4.TabIndex = 1
        Me.UCdatumDoM4.Tag = ""
        Me.UCdatumDoM4.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumDoM4.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumDoM4.Value = Nothing
        '
        'UCdatumOdM4
        '
        Me.UCdatumOdM4.AutoSize = True
        Me.UCdatumOdM4.Location = New System.Drawing.Point(36, 19)
        Me.UCdatumOdM4.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumOdM4.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumOdM4.Name = "UCdatumOdM4"
        Me.UCdatumOdM4.Size = New System.Drawing.Size(89, 22)
        Me.UCdatumOdM4.TabIndex = 0
        Me.UCdatumOdM4.Tag = ""
        Me.UCdatumOdM4.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumOdM4.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumOdM4.Value = Nothing
        '
        'Leto
        '
        Me.Leto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Leto.Location = New System.Drawing.Point(15, 20)
        Me.Leto.Name = "Leto"
        Me.Leto.NUMFormat = "0000"
        Me.Leto.Size = New System.Drawing.Size(58, 22)
        Me.Leto.TabIndex = 1
        Me.Leto.Text = "2010"
        Me.Leto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Leto.Value = New Decimal(New Integer() {2010, 0, 0, 0})
        '
        'UCdatumiDPZ
        '
        Me.UCdatumiDPZ.Location = New System.Drawing.Point(270, 26)
        Me.UCdatumiDPZ.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumiDPZ.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumiDPZ.Name = "UCdatumiDPZ"
        Me.UCdatumiDPZ.Size = New System.Drawing.Size(89, 22)
        Me.UCdatumiDPZ.TabIndex = 1
        Me.UCdatumiDPZ.Tag = ""
        Me.UCdatumiDPZ.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumiDPZ.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumiDPZ.Value = Nothing
        '
        'UCdatumoDPZ
        '
        Me.UCdatumoDPZ.AutoSize = True
        Me.UCdatumoDPZ.Location = New System.Drawing.Point(95, 26)
        Me.UCdatumoDPZ.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumoDPZ.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumoDPZ.Name = "UCdatumoDPZ"
        Me.UCdatumoDPZ.Size = New System.Drawing.Size(89, 22)
        Me.UCdatumoDPZ.TabIndex = 0
        Me.UCdatumoDPZ.Tag = ""
        Me.UCdatumoDPZ.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumoDPZ.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumoDPZ.Value = Nothing
        '
        'DGcombo1
        '
        Me.DGcombo1.AutoSize = True
        Me.DGcombo1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo1.Bindtext = ""
        Me.DGcombo1.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo1.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo1.DGcolsizes = "80,fill"
        Me.DGcombo1.DGwidth = 0.0!
        Me.DGcombo1.DovoliBrezValidacije = True
        Me.DGcombo1.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo1.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo1.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo1.lbltext = ""
        Me.DGcombo1.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo1.Name = "DGcombo1"
        Me.DGcombo1.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo1.SQLcn = "WIS"
        Me.DGcombo1.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo1.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo1.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo1.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo1.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo1.TabIndex = 4
        Me.DGcombo1.Tag = "Strm"
        Me.DGcombo1.textsize = 80.0!
        '
        'DGcombo2
        '
        Me.DGcombo2.AutoSize = True
        Me.DGcombo2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo2.Bindtext = ""
        Me.DGcombo2.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo2.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo2.DGcolsizes = "80,fill"
        Me.DGcombo2.DGwidth = 0.0!
        Me.DGcombo2.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo2.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo2.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo2.lbltext = ""
        Me.DGcombo2.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo2.Name = "DGcombo2"
        Me.DGcombo2.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo2.SQLcn = "WIS"
        Me.DGcombo2.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo2.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo2.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo2.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo2.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo2.TabIndex = 3
        Me.DGcombo2.Tag = "KontoDo"
        Me.DGcombo2.textsize = 80.0!
        '
        'DGcombo3
        '
        Me.DGcombo3.AutoSize = True
        Me.DGcombo3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo3.Bindtext = ""
        Me.DGcombo3.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo3.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo3.DGcolsizes = "80,fill"
        Me.DGcombo3.DGwidth = 0.0!
        Me.DGcombo3.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo3.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo3.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo3.lbltext = ""
        Me.DGcombo3.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo3.Name = "DGcombo3"
        Me.DGcombo3.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo3.SQLcn = "WIS"
        Me.DGcombo3.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo3.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo3.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo3.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo3.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo3.TabIndex = 2
        Me.DGcombo3.Tag = "KontoOd"
        Me.DGcombo3.textsize = 80.0!
        '
        'UCdate1
        '
        Me.UCdate1.Location = New System.Drawing.Point(158, 19)
        Me.UCdate1.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate1.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate1.Name = "UCdate1"
        Me.UCdate1.Size = New System.Drawing.Size(89, 22)
        Me.UCdate1.TabIndex = 1
        Me.UCdate1.Tag = "DatumDo"
        Me.UCdate1.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate1.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate1.Value = Nothing
        '
        'UCdate2
        '
        Me.UCdate2.AutoSize = True
        Me.UCdate2.Location = New System.Drawing.Point(36, 19)
        Me.UCdate2.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate2.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate2.Name = "UCdate2"
        Me.UCdate2.Size = New System.Drawing.Size(89, 22)
        Me.UCdate2.TabIndex = 0
        Me.UCdate2.Tag = "DatumOd"
        Me.UCdate2.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate2.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate2.Value = Nothing
        '
        'UCdate3
        '
        Me.UCdate3.Location = New System.Drawing.Point(158, 19)
        Me.UCdate3.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate3.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate3.Name = "UCdate3"
        Me.UCdate3.Size = New System.Drawing.Size(89, 22)
        Me.UCdate3.TabIndex = 21
        Me.UCdate3.Tag = "datumDo"
        Me.UCdate3.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate3.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate3.Value = Nothing
        '
        'UCdate4
        '
        Me.UCdate4.AutoSize = True
        Me.UCdate4.Location = New System.Drawing.Point(36, 19)
        Me.UCdate4.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate4.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate4.Name = "UCdate4"
        Me.UCdate4.Size = New System.Drawing.Size(89, 22)
        Me.UCdate4.TabIndex = 20
        Me.UCdate4.Tag = "DatumOd"
        Me.UCdate4.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate4.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate4.Value = Nothing
        '
        'DGcombo4
        '
        Me.DGcombo4.AutoSize = True
        Me.DGcombo4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo4.Bindtext = ""
        Me.DGcombo4.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo4.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo4.DGcolsizes = "80,fill"
        Me.DGcombo4.DGwidth = 0.0!
        Me.DGcombo4.DovoliBrezValidacije = True
        Me.DGcombo4.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo4.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo4.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo4.lbltext = ""
        Me.DGcombo4.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo4.Name = "DGcombo4"
        Me.DGcombo4.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo4.SQLcn = "WIS"
    End Sub

End Class
