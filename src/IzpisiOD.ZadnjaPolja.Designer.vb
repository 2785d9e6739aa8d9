Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'DGcombo34
        '
        Me.DGcombo34.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo34.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo34.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo34.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo34.TabIndex = 4
        Me.DGcombo34.Tag = "Strm"
        Me.DGcombo34.textsize = 80.0!
        '
        'DGcombo35
        '
        Me.DGcombo35.AutoSize = True
        Me.DGcombo35.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo35.Bindtext = ""
        Me.DGcombo35.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo35.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo35.DGcolsizes = "80,fill"
        Me.DGcombo35.DGwidth = 0.0!
        Me.DGcombo35.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo35.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo35.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo35.lbltext = ""
        Me.DGcombo35.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo35.Name = "DGcombo35"
        Me.DGcombo35.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo35.SQLcn = "WIS"
        Me.DGcombo35.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo35.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo35.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo35.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo35.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo35.TabIndex = 3
        Me.DGcombo35.Tag = "KontoDo"
        Me.DGcombo35.textsize = 80.0!
        '
        'DGcombo36
        '
        Me.DGcombo36.AutoSize = True
        Me.DGcombo36.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo36.Bindtext = ""
        Me.DGcombo36.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo36.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo36.DGcolsizes = "80,fill"
        Me.DGcombo36.DGwidth = 0.0!
        Me.DGcombo36.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo36.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo36.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo36.lbltext = ""
        Me.DGcombo36.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo36.Name = "DGcombo36"
        Me.DGcombo36.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo36.SQLcn = "WIS"
        Me.DGcombo36.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo36.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo36.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo36.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo36.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo36.TabIndex = 2
        Me.DGcombo36.Tag = "KontoOd"
        Me.DGcombo36.textsize = 80.0!
        '
        'UCdate25
        '
        Me.UCdate25.Location = New System.Drawing.Point(158, 19)
        Me.UCdate25.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate25.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate25.Name = "UCdate25"
        Me.UCdate25.Size = New System.Drawing.Size(89, 22)
        Me.UCdate25.TabIndex = 1
        Me.UCdate25.Tag = "DatumDo"
        Me.UCdate25.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate25.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate25.Value = Nothing
        '
        'UCdate26
        '
        Me.UCdate26.AutoSize = True
        Me.UCdate26.Location = New System.Drawing.Point(36, 19)
        Me.UCdate26.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate26.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate26.Name = "UCdate26"
        Me.UCdate26.Size = New System.Drawing.Size(89, 22)
        Me.UCdate26.TabIndex = 0
        Me.UCdate26.Tag = "DatumOd"
        Me.UCdate26.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate26.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate26.Value = Nothing
        '
        'DGcombo37
        '
        Me.DGcombo37.AutoSize = True
        Me.DGcombo37.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo37.Bindtext = ""
        Me.DGcombo37.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo37.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo37.DGcolsizes = "80,fill"
        Me.DGcombo37.DGwidth = 0.0!
        Me.DGcombo37.DovoliBrezValidacije = True
        Me.DGcombo37.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo37.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo37.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo37.lbltext = ""
        Me.DGcombo37.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo37.Name = "DGcombo37"
        Me.DGcombo37.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo37.SQLcn = "WIS"
        Me.DGcombo37.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo37.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo37.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo37.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo37.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo37.TabIndex = 4
        Me.DGcombo37.Tag = "Strm"
        Me.DGcombo37.textsize = 80.0!
        '
        'DGcombo38
        '
        Me.DGcombo38.AutoSize = True
        Me.DGcombo38.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo38.Bindtext = ""
        Me.DGcombo38.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo38.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo38.DGcolsizes = "80,fill"
        Me.DGcombo38.DGwidth = 0.0!
        Me.DGcombo38.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo38.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo38.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo38.lbltext = ""
        Me.DGcombo38.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo38.Name = "DGcombo38"
        Me.DGcombo38.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo38.SQLcn = "WIS"
        Me.DGcombo38.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo38.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo38.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo38.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo38.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo38.TabIndex = 3
        Me.DGcombo38.Tag = "KontoDo"
        Me.DGcombo38.textsize = 80.0!
        '
        'DGcombo39
        '
        Me.DGcombo39.AutoSize = True
        Me.DGcombo39.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo39.Bindtext = ""
        Me.DGcombo39.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo39.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo39.DGcolsizes = "80,fill"
        Me.DGcombo39.DGwidth = 0.0!
        Me.DGcombo39.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo39.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo39.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo39.lbltext = ""
        Me.DGcombo39.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo39.Name = "DGcombo39"
        Me.DGcombo39.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo39.SQLcn = "WIS"
        Me.DGcombo39.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo39.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo39.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo39.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo39.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo39.TabIndex = 2
        Me.DGcombo39.Tag = "KontoOd"
        Me.DGcombo39.textsize = 80.0!
        '
        'UCdate27
        '
        Me.UCdate27.Location = New System.Drawing.Point(158, 19)
        Me.UCdate27.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate27.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate27.Name = "UCdate27"
        Me.UCdate27.Size = New System.Drawing.Size(89, 22)
        Me.UCdate27.TabIndex = 1
        Me.UCdate27.Tag = "DatumDo"
        Me.UCdate27.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate27.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate27.Value = Nothing
        '
        'UCdate28
        '
        Me.UCdate28.AutoSize = True
        Me.UCdate28.Location = New System.Drawing.Point(36, 19)
        Me.UCdate28.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate28.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate28.Name = "UCdate28"
        Me.UCdate28.Size = New System.Drawing.Size(89, 22)
        Me.UCdate28.TabIndex = 0
        Me.UCdate28.Tag = "DatumOd"
        Me.UCdate28.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate28.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate28.Value = Nothing
        '
        'DGcombo40
        '
        Me.DGcombo40.AutoSize = True
        Me.DGcombo40.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo40.Bindtext = ""
        Me.DGcombo40.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo40.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo40.DGcolsizes = "80,fill"
        Me.DGcombo40.DGwidth = 0.0!
        Me.DGcombo40.DovoliBrezValidacije = True
        Me.DGcombo40.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo40.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo40.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo40.lbltext = ""
        Me.DGcombo40.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo40.Name = "DGcombo40"
        Me.DGcombo40.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo40.SQLcn = "WIS"
        Me.DGcombo40.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo40.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo40.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo40.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo40.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo40.TabIndex = 4
        Me.DGcombo40.Tag = "Strm"
        Me.DGcombo40.textsize = 80.0!
        '
        'DGcombo41
        '
        Me.DGcombo41.AutoSize = True
        Me.DGcombo41.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo41.Bindtext = ""
        Me.DGcombo41.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo41.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo41.DGcolsizes = "80,fill"
        Me.DGcombo41.DGwidth = 0.0!
        Me.DGcombo41.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo41.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo41.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo41.lbltext = ""
        Me.DGcombo41.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo41.Name = "DGcombo41"
        Me.DGcombo41.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo41.SQLcn = "WIS"
        Me.DGcombo41.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo41.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo41.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo41.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo41.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo41.TabIndex = 3
        Me.DGcombo41.Tag = "KontoDo"
        Me.DGcombo41.textsize = 80.0!
        '
        'DGcombo42
        '
        Me.DGcombo42.AutoSize = True
        Me.DGcombo42.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo42.Bindtext = ""
        Me.DGcombo42.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo42.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo42.DGcolsizes = "80,fill"
        Me.DGcombo42.DGwidth = 0.0!
        Me.DGcombo42.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo42.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo42.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo42.lbltext = ""
        Me.DGcombo42.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo42.Name = "DGcombo42"
        Me.DGcombo42.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo42.SQLcn = "WIS"
        Me.DGcombo42.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo42.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo42.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo42.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo42.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo42.TabIndex = 2
        Me.DGcombo42.Tag = "KontoOd"
        Me.DGcombo42.textsize = 80.0!
        '
        'UCdate29
        '
        Me.UCdate29.Location = New System.Drawing.Point(158, 19)
        Me.UCdate29.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate29.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate29.Name = "UCdate29"
        Me.UCdate29.Size = New System.Drawing.Size(89, 22)
        Me.UCdate29.TabIndex = 1
        Me.UCdate29.Tag = "DatumDo"
        Me.UCdate29.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate29.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate29.Value = Nothing
        '
        'UCdate30
        '
        Me.UCdate30.AutoSize = True
        Me.UCdate30.Location = New System.Drawing.Point(36, 19)
        Me.UCdate30.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate30.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate30.Name = "UCdate30"
        Me.UCdate30.Size = New System.Drawing.Size(89, 22)
        Me.UCdate30.TabIndex = 0
        Me.UCdate30.Tag = "DatumOd"
        Me.UCdate30.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate30.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate30.Value = Nothing
        '
        'DGcombo43
        '
        Me.DGcombo43.AutoSize = True
        Me.DGcombo43.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo43.Bindtext = ""
        Me.DGcombo43.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo43.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo43.DGcolsizes = "80,fill"
        Me.DGcombo43.DGwidth = 0.0!
        Me.DGcombo43.DovoliBrezValidacije = True
        Me.DGcombo43.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo43.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo43.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo43.lbltext = ""
        Me.DGcombo43.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo43.Name = "DGcombo43"
        Me.DGcombo43.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo43.SQLcn = "WIS"
        Me.DGcombo43.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo43.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo43.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo43.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo43.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo43.TabIndex = 4
        Me.DGcombo43.Tag = "Strm"
        Me.DGcombo43.textsize = 80.0!
        '
        'DGcombo44
        '
        Me.DGcombo44.AutoSize = True
        Me.DGcombo44.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo44.Bindtext = ""
        Me.DGcombo44.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo44.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo44.DGcolsizes = "80,fill"
        Me.DGcombo44.DGwidth = 0.0!
        Me.DGcombo44.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo44.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo44.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo44.lbltext = ""
        Me.DGcombo44.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo44.Name = "DGcombo44"
        Me.DGcombo44.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo44.SQLcn = "WIS"
        Me.DGcombo44.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo44.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo44.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo44.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo44.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo44.TabIndex = 3
        Me.DGcombo44.Tag = "KontoDo"
        Me.DGcombo44.textsize = 80.0!
        '
        'DGcombo45
        '
        Me.DGcombo45.AutoSize = True
        Me.DGcombo45.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo45.Bindtext = ""
        Me.DGcombo45.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo45.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo45.DGcolsizes = "80,fill"
        Me.DGcombo45.DGwidth = 0.0!
        Me.DGcombo45.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo45.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo45.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo45.lbltext = ""
        Me.DGcombo45.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo45.Name = "DGcombo45"
        Me.DGcombo45.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo45.SQLcn = "WIS"
        Me.DGcombo45.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo45.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo45.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo45.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo45.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo45.TabIndex = 2
        Me.DGcombo45.Tag = "KontoOd"
        Me.DGcombo45.textsize = 80.0!
        '
        'UCdate31
        '
        Me.UCdate31.Location = New System.Drawing.Point(158, 19)
        Me.UCdate31.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate31.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate31.Name = "UCdate31"
        Me.UCdate31.Size = New System.Drawing.Size(89, 22)
        Me.UCdate31.TabIndex = 1
        Me.UCdate31.Tag = "DatumDo"
        Me.UCdate31.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate31.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate31.Value = Nothing
        '
        'UCdate32
        '
        Me.UCdate32.AutoSize = True
        Me.UCdate32.Location = New System.Drawing.Point(36, 19)
        Me.UCdate32.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate32.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate32.Name = "UCdate32"
        Me.UCdate32.Size = New System.Drawing.Size(89, 22)
        Me.UCdate32.TabIndex = 0
        Me.UCdate32.Tag = "DatumOd"
        Me.UCdate32.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate32.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate32.Value = Nothing
        '
        'UCdate33
        '
        Me.UCdate33.Location = New System.Drawing.Point(158, 19)
        Me.UCdate33.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate33.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate33.Name = "UCdate33"
        Me.UCdate33.Size = New System.Drawing.Size(89, 22)
        Me.UCdate33.TabIndex = 21
        Me.UCdate33.Tag = "datumDo"
        Me.UCdate33.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate33.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate33.Value = Nothing
        '
        'UCdate34
        '
        Me.UCdate34.AutoSize = True
        Me.UCdate34.Location = New System.Drawing.Point(36, 19)
        Me.UCdate34.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate34.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate34.Name = "UCdate34"
        Me.UCdate34.Size = New System.Drawing.Size(89, 22)
        Me.UCdate34.TabIndex = 20
        Me.UCdate34.Tag = "DatumOd"
        Me.UCdate34.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate34.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate34.Value = Nothing
        '
        'DGcombo46
        '
        Me.DGcombo46.AutoSize = True
        Me.DGcombo46.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo46.Bindtext = ""
        Me.DGcombo46.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo46.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo46.DGcolsizes = "80,fill"
        Me.DGcombo46.DGwidth = 0.0!
        Me.DGcombo46.DovoliBrezValidacije = True
        Me.DGcombo46.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo46.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo46.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo46.lbltext = ""
        Me.DGcombo46.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo46.Name = "DGcombo46"
        Me.DGcombo46.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo46.SQLcn = "WIS"
        Me.DGcombo46.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo46.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo46.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo46.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo46.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo46.TabIndex = 25
        Me.DGcombo46.Tag = "Strm"
        Me.DGcombo46.textsize = 80.0!
        '
        'DGcombo47
        '
        Me.DGcombo47.AutoSize = True
        Me.DGcombo47.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo47.Bindtext = ""
        Me.DGcombo47.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo47.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo47.DGcolsizes = "80,fill"
        Me.DGcombo47.DGwidth = 0.0!
        Me.DGcombo47.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo47.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo47.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo47.lbltext = ""
        Me.DGcombo47.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo47.Name = "DGcombo47"
        Me.DGcombo47.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo47.SQLcn = "WIS"
        Me.DGcombo47.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo47.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo47.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo47.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo47.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo47.TabIndex = 24
        Me.DGcombo47.Tag = "KontoDo"
        Me.DGcombo47.textsize = 80.0!
        '
        'DGcombo48
        '
        Me.DGcombo48.AutoSize = True
        Me.DGcombo48.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo48.Bindtext = ""
        Me.DGcombo48.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo48.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo48.DGcolsizes = "80,fill"
        Me.DGcombo48.DGwidth = 0.0!
        Me.DGcombo48.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo48.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo48.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo48.lbltext = ""
        Me.DGcombo48.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo48.Name = "DGcombo48"
        Me.DGcombo48.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo48.SQLcn = "WIS"
        Me.DGcombo48.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo48.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo48.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo48.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo48.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo48.TabIndex = 23
        Me.DGcombo48.Tag = "KontoOd"
        Me.DGcombo48.textsize = 80.0!
        '
        'UCdate35
        '
        Me.UCdate35.AutoSize = True
        Me.UCdate35.Location = New System.Drawing.Point(21, 19)
        Me.UCdate35.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate35.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate35.Name = "UCdate35"
        Me.UCdate35.Size = New System.Drawing.Size(89, 22)
        Me.UCdate35.TabIndex = 22
        Me.UCdate35.Tag = "ZacDatum"
        Me.UCdate35.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate35.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate35.Value = Nothing
        '
        'UCdate36
        '
        Me.UCdate36.Location = New System.Drawing.Point(158, 19)
        Me.UCdate36.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate36.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate36.Name = "UCdate36"
        Me.UCdate36.Size = New System.Drawing.Size(89, 22)
        Me.UCdate36.TabIndex = 41
        Me.UCdate36.Tag = "DatumDo"
        Me.UCdate36.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate36.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate36.Value = Nothing
        '
        'UCdate37
        '
        Me.UCdate37.AutoSize = True
        Me.UCdate37.Location = New System.Drawing.Point(36, 19)
        Me.UCdate37.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate37.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate37.Name = "UCdate37"
        Me.UCdate37.Size = New System.Drawing.Size(89, 22)
        Me.UCdate37.TabIndex = 40
        Me.UCdate37.Tag = "DatumOd"
        Me.UCdate37.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate37.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate37.Value = Nothing
        '
        'DGcombo49
        '
        Me.DGcombo49.AutoSize = True
        Me.DGcombo49.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo49.Bindtext = ""
        Me.DGcombo49.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo49.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo49.DGcolsizes = "80,fill"
        Me.DGcombo49.DGwidth = 0.0!
        Me.DGcombo49.DovoliBrezValidacije = True
        Me.DGcombo49.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo49.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo49.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo49.lbltext = ""
        Me.DGcombo49.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo49.Name = "DGcombo49"
        Me.DGcombo49.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo49.SQLcn = "WIS"
        Me.DGcombo49.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo49.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo49.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo49.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo49.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo49.TabIndex = 44
        Me.DGcombo49.Tag = "Strm"
        Me.DGcombo49.textsize = 80.0!
        '
        'DGcombo50
        '
        Me.DGcombo50.AutoSize = True
        Me.DGcombo50.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo50.Bindtext = ""
        Me.DGcombo50.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo50.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo50.DGcolsizes = "80,fill"
        Me.DGcombo50.DGwidth = 0.0!
        Me.DGcombo50.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo50.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo50.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo50.lbltext = ""
        Me.DGcombo50.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo50.Name = "DGcombo50"
        Me.DGcombo50.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo50.SQLcn = "WIS"
        Me.DGcombo50.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo50.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo50.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo50.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo50.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo50.TabIndex = 43
        Me.DGcombo50.Tag = "KontoDo"
        Me.DGcombo50.textsize = 80.0!
        '
        'DGcombo51
        '
        Me.DGcombo51.AutoSize = True
        Me.DGcombo51.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo51.Bindtext = ""
        Me.DGcombo51.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo51.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo51.DGcolsizes = "80,fill"
        Me.DGcombo51.DGwidth = 0.0!
        Me.DGcombo51.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo51.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo51.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo51.lbltext = ""
        Me.DGcombo51.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo51.Name = "DGcombo51"
        Me.DGcombo51.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo51.SQLcn = "WIS"
        Me.DGcombo51.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo51.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo51.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo51.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo51.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo51.TabIndex = 42
        Me.DGcombo51.Tag = "KontoOd"
        Me.DGcombo51.textsize = 80.0!
        '
        'UCdate38
        '
        Me.UCdate38.Location = New System.Drawing.Point(158, 19)
        Me.UCdate38.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate38.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate38.Name = "UCdate38"
        Me.UCdate38.Size = New System.Drawing.Size(89, 22)
        Me.UCdate38.TabIndex = 61
        Me.UCdate38.Tag = "DatumDo"
        Me.UCdate38.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate38.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate38.Value = Nothing
        '
        'UCdate39
        '
        Me.UCdate39.AutoSize = True
        Me.UCdate39.Location = New System.Drawing.Point(36, 19)
        Me.UCdate39.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate39.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate39.Name = "UCdate39"
        Me.UCdate39.Size = New System.Drawing.Size(89, 22)
        Me.UCdate39.TabIndex = 60
        Me.UCdate39.Tag = "DatumOd"
        Me.UCdate39.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate39.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate39.Value = Nothing
        '
        'DGcombo52
        '
        Me.DGcombo52.AutoSize = True
        Me.DGcombo52.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo52.Bindtext = ""
        Me.DGcombo52.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo52.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo52.DGcolsizes = "80,fill"
        Me.DGcombo52.DGwidth = 0.0!
        Me.DGcombo52.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo52.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo52.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo52.lbltext = ""
        Me.DGcombo52.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo52.Name = "DGcombo52"
        Me.DGcombo52.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo52.SQLcn = "GK"
        Me.DGcombo52.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo52.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo52.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo52.sqlwherestring = "opis like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo52.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo52.TabIndex = 63
        Me.DGcombo52.Tag = "TemeljnicaDo"
        Me.DGcombo52.textsize = 80.0!
        '
        'DGcombo53
        '
        Me.DGcombo53.AutoSize = True
        Me.DGcombo53.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo53.Bindtext = ""
        Me.DGcombo53.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo53.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo53.DGcolsizes = "80,fill"
        Me.DGcombo53.DGwidth = 0.0!
        Me.DGcombo53.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo53.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo53.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo53.lbltext = ""
        Me.DGcombo53.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo53.Name = "DGcombo53"
        Me.DGcombo53.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo53.SQLcn = "GK"
        Me.DGcombo53.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo53.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo53.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo53.sqlwherestring = "temeljnica>='#Text#'"
        Me.DGcombo53.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo53.TabIndex = 62
        Me.DGcombo53.Tag = "TemeljnicaOd"
        Me.DGcombo53.textsize = 80.0!
        '
        'UCdate40
        '
        Me.UCdate40.Location = New System.Drawing.Point(158, 19)
        Me.UCdate40.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate40.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate40.Name = "UCdate40"
        Me.UCdate40.Size = New System.Drawing.Size(89, 22)
        Me.UCdate40.TabIndex = 81
        Me.UCdate40.Tag = "DatumDo"
        Me.UCdate40.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate40.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate40.Value = Nothing
        '
        'UCdate41
        '
        Me.UCdate41.AutoSize = True
        Me.UCdate41.Location = New System.Drawing.Point(36, 19)
        Me.UCdate41.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate41.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate41.Name = "UCdate41"
        Me.UCdate41.Size = New System.Drawing.Size(89, 22)
        Me.UCdate41.TabIndex = 80
        Me.UCdate41.Tag = "DatumOd"
        Me.UCdate41.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate41.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate41.Value = Nothing
        '
        'DGcombo54
        '
        Me.DGcombo54.AutoSize = True
        Me.DGcombo54.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo54.Bindtext = ""
        Me.DGcombo54.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo54.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo54.DGcolsizes = "80,fill"
        Me.DGcombo54.DGwidth = 0.0!
        Me.DGcombo54.DovoliBrezValidacije = True
        Me.DGcombo54.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo54.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo54.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo54.lbltext = ""
        Me.DGcombo54.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo54.Name = "DGcombo54"
        Me.DGcombo54.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo54.SQLcn = "WIS"
        Me.DGcombo54.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo54.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo54.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo54.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo54.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo54.TabIndex = 85
        Me.DGcombo54.Tag = "StrmDo"
        Me.DGcombo54.textsize = 80.0!
        '
        'DGcombo55
        '
        Me.DGcombo55.AutoSize = True
        Me.DGcombo55.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo55.Bindtext = ""
        Me.DGcombo55.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo55.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo55.DGcolsizes = "80,fill"
        Me.DGcombo55.DGwidth = 0.0!
        Me.DGcombo55.DovoliBrezValidacije = True
        Me.DGcombo55.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo55.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo55.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo55.lbltext = ""
        Me.DGcombo55.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo55.Name = "DGcombo55"
        Me.DGcombo55.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo55.SQLcn = "WIS"
        Me.DGcombo55.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo55.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo55.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo55.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo55.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo55.TabIndex = 84
        Me.DGcombo55.Tag = "StrmOd"
        Me.DGcombo55.textsize = 80.0!
        '
        'DGcombo56
        '
        Me.DGcombo56.AutoSize = True
        Me.DGcombo56.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo56.Bindtext = ""
        Me.DGcombo56.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo56.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo56.DGcolsizes = "80,fill"
        Me.DGcombo56.DGwidth = 0.0!
        Me.DGcombo56.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo56.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo56.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo56.lbltext = ""
        Me.DGcombo56.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo56.Name = "DGcombo56"
        Me.DGcombo56.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo56.SQLcn = "WIS"
        Me.DGcombo56.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo56.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo56.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo56.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo56.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo56.TabIndex = 83
        Me.DGcombo56.Tag = "KontoDo"
        Me.DGcombo56.textsize = 80.0!
        '
        'DGcombo57
        '
        Me.DGcombo57.AutoSize = True
        Me.DGcombo57.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo57.Bindtext = ""
        Me.DGcombo57.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo57.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo57.DGcolsizes = "80,fill"
        Me.DGcombo57.DGwidth = 0.0!
        Me.DGcombo57.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo57.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo57.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo57.lbltext = ""
        Me.DGcombo57.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo57.Name = "DGcombo57"
        Me.DGcombo57.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo57.SQLcn = "WIS"
        Me.DGcombo57.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo57.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo57.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo57.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo57.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo57.TabIndex = 82
        Me.DGcombo57.Tag = "KontoOd"
        Me.DGcombo57.textsize = 80.0!
        '
        'DGcombo58
        '
        Me.DGcombo58.AutoSize = True
        Me.DGcombo58.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo58.Bindtext = ""
        Me.DGcombo58.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo58.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo58.DGcolsizes = "50,200,70,100"
        Me.DGcombo58.DGwidth = 0.0!
        Me.DGcombo58.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo58.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo58.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo58.lbltext = ""
        Me.DGcombo58.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo58.Name = "DGcombo58"
        Me.DGcombo58.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo58.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.DGcombo58.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.DGcombo58.SQLwherenum = "idepa>='#Text#'"
        Me.DGcombo58.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo58.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo58.TabIndex = 1
        Me.DGcombo58.Tag = "idepaDO"
        Me.DGcombo58.textsize = 80.0!
        '
        'DGcombo59
        '
        Me.DGcombo59.AutoSize = True
        Me.DGcombo59.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo59.Bindtext = ""
        Me.DGcombo59.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo59.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo59.DGcolsizes = "50,200,70,100"
        Me.DGcombo59.DGwidth = 0.0!
        Me.DGcombo59.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo59.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo59.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo59.lbltext = ""
        Me.DGcombo59.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo59.Name = "DGcombo59"
        Me.DGcombo59.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo59.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.DGcombo59.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.DGcombo59.SQLwherenum = "idepa>='#Text#'"
        Me.DGcombo59.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo59.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo59.TabIndex = 0
        Me.DGcombo59.Tag = "idepaOD"
        Me.DGcombo59.textsize = 80.0!
        '
        'UCdate42
        '
        Me.UCdate42.Location = New System.Drawing.Point(463, 26)
        Me.UCdate42.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate42.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate42.Name = "UCdate42"
        Me.UCdate42.Size = New System.Drawing.Size(89, 22)
        Me.UCdate42.TabIndex = 2
        Me.UCdate42.Tag = ""
        Me.UCdate42.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate42.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate42.Value = Nothing
        '
        'UCdate43
        '
        Me.UCdate43.Location = New System.Drawing.Point(270, 26)
        Me.UCdate43.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate43.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate43.Name = "UCdate43"
        Me.UCdate43.Size = New System.Drawing.Size(89, 22)
        Me.UCdate43.TabIndex = 1
        Me.UCdate43.Tag = ""
        Me.UCdate43.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate43.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate43.Value = Nothing
        '
        'UCdate44
        '
        Me.UCdate44.AutoSize = True
        Me.UCdate44.Location = New System.Drawing.Point(95, 26)
        Me.UCdate44.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate44.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate44.Name = "UCdate44"
        Me.UCdate44.Size = New System.Drawing.Size(89, 22)
        Me.UCdate44.TabIndex = 0
        Me.UCdate44.Tag = ""
        Me.UCdate44.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate44.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate44.Value = Nothing
        '
        'DGcombo60
        '
        Me.DGcombo60.AutoSize = True
        Me.DGcombo60.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo60.Bindtext = ""
        Me.DGcombo60.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo60.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo60.DGcolsizes = "80,fill"
        Me.DGcombo60.DGwidth = 0.0!
        Me.DGcombo60.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo60.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo60.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo60.lbltext = ""
        Me.DGcombo60.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo60.Name = "DGcombo60"
        Me.DGcombo60.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo60.SQLcn = "OD"
        Me.DGcombo60.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.DGcombo60.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.DGcombo60.SQLwherenum = "oznaka >= '#Text#' "
        Me.DGcombo60.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.DGcombo60.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.DGcombo60.TabIndex = 7
        Me.DGcombo60.Tag = ""
        Me.DGcombo60.textsize = 80.0!
        '
        'DGcombo61
        '
        Me.DGcombo61.AutoSize = True
        Me.DGcombo61.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo61.Bindtext = ""
        Me.DGcombo61.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo61.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo61.DGcolsizes = "80,fill"
        Me.DGcombo61.DGwidth = 0.0!
        Me.DGcombo61.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo61.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo61.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo61.lbltext = ""
        Me.DGcombo61.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo61.Name = "DGcombo61"
        Me.DGcombo61.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo61.SQLcn = "OD"
        Me.DGcombo61.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.DGcombo61.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.DGcombo61.SQLwherenum = "oznaka >= '#Text#' "
        Me.DGcombo61.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.DGcombo61.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.DGcombo61.TabIndex = 0
        Me.DGcombo61.Tag = ""
        Me.DGcombo61.textsize = 80.0!
        '
        'DGcombo62
        '
        Me.DGcombo62.AutoSize = True
        Me.DGcombo62.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo62.Bindtext = ""
        Me.DGcombo62.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo62.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo62.DGcolsizes = "50,200,70,100"
        Me.DGcombo62.DGwidth = 0.0!
        Me.DGcombo62.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo62.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo62.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo62.lbltext = ""
        Me.DGcombo62.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo62.Name = "DGcombo62"
        Me.DGcombo62.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo62.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.DGcombo62.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.DGcombo62.SQLwherenum = "idepa>='#Text#'"
        Me.DGcombo62.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo62.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo62.TabIndex = 1
        Me.DGcombo62.Tag = ""
        Me.DGcombo62.textsize = 80.0!
        '
        'DGcombo63
        '
        Me.DGcombo63.AutoSize = True
        Me.DGcombo63.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo63.Bindtext = ""
        Me.DGcombo63.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo63.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo63.DGcolsizes = "50,200,70,100"
        Me.DGcombo63.DGwidth = 0.0!
        Me.DGcombo63.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo63.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo63.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo63.lbltext = ""
        Me.DGcombo63.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo63.Name = "DGcombo63"
        Me.DGcombo63.Size = New System.Drawing.Size(482, 22)
        Me.DGcombo63.SQLdropdown = "Select idepa as [Šifra], naziv as [Naziv],davst as [Davčna],Kraj from partner"
        Me.DGcombo63.SQLvalid = "Select idepa,  naziv from partner where idepa='#text#'"
        Me.DGcombo63.SQLwherenum = "idepa>='#Text#'"
        Me.DGcombo63.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo63.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo63.TabIndex = 0
        Me.DGcombo63.Tag = ""
        Me.DGcombo63.textsize = 80.0!
        '
        'UCdate45
        '
        Me.UCdate45.Location = New System.Drawing.Point(270, 26)
        Me.UCdate45.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate45.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate45.Name = "UCdate45"
        Me.UCdate45.Size = New System.Drawing.Size(89, 22)
        Me.UCdate45.TabIndex = 1
        Me.UCdate45.Tag = ""
        Me.UCdate45.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate45.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate45.Value = Nothing
        '
        'UCdate46
        '
        Me.UCdate46.AutoSize = True
        Me.UCdate46.Location = New System.Drawing.Point(95, 26)
        Me.UCdate46.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate46.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate46.Name = "UCdate46"
        Me.UCdate46.Size = New System.Drawing.Size(89, 22)
        Me.UCdate46.TabIndex = 0
    End Sub

End Class
