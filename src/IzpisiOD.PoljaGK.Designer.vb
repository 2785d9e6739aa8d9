Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.DGcombo4.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo4.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo4.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo4.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo4.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo4.TabIndex = 25
        Me.DGcombo4.Tag = "Strm"
        Me.DGcombo4.textsize = 80.0!
        '
        'DGcombo5
        '
        Me.DGcombo5.AutoSize = True
        Me.DGcombo5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo5.Bindtext = ""
        Me.DGcombo5.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo5.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo5.DGcolsizes = "80,fill"
        Me.DGcombo5.DGwidth = 0.0!
        Me.DGcombo5.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo5.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo5.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo5.lbltext = ""
        Me.DGcombo5.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo5.Name = "DGcombo5"
        Me.DGcombo5.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo5.SQLcn = "WIS"
        Me.DGcombo5.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo5.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo5.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo5.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo5.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo5.TabIndex = 24
        Me.DGcombo5.Tag = "KontoDo"
        Me.DGcombo5.textsize = 80.0!
        '
        'DGcombo6
        '
        Me.DGcombo6.AutoSize = True
        Me.DGcombo6.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo6.Bindtext = ""
        Me.DGcombo6.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo6.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo6.DGcolsizes = "80,fill"
        Me.DGcombo6.DGwidth = 0.0!
        Me.DGcombo6.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo6.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo6.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo6.lbltext = ""
        Me.DGcombo6.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo6.Name = "DGcombo6"
        Me.DGcombo6.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo6.SQLcn = "WIS"
        Me.DGcombo6.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo6.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo6.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo6.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo6.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo6.TabIndex = 23
        Me.DGcombo6.Tag = "KontoOd"
        Me.DGcombo6.textsize = 80.0!
        '
        'UCdate5
        '
        Me.UCdate5.AutoSize = True
        Me.UCdate5.Location = New System.Drawing.Point(21, 19)
        Me.UCdate5.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate5.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate5.Name = "UCdate5"
        Me.UCdate5.Size = New System.Drawing.Size(89, 22)
        Me.UCdate5.TabIndex = 22
        Me.UCdate5.Tag = "ZacDatum"
        Me.UCdate5.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate5.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate5.Value = Nothing
        '
        'UCdate6
        '
        Me.UCdate6.Location = New System.Drawing.Point(158, 19)
        Me.UCdate6.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate6.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate6.Name = "UCdate6"
        Me.UCdate6.Size = New System.Drawing.Size(89, 22)
        Me.UCdate6.TabIndex = 41
        Me.UCdate6.Tag = "DatumDo"
        Me.UCdate6.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate6.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate6.Value = Nothing
        '
        'UCdate7
        '
        Me.UCdate7.AutoSize = True
        Me.UCdate7.Location = New System.Drawing.Point(36, 19)
        Me.UCdate7.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate7.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate7.Name = "UCdate7"
        Me.UCdate7.Size = New System.Drawing.Size(89, 22)
        Me.UCdate7.TabIndex = 40
        Me.UCdate7.Tag = "DatumOd"
        Me.UCdate7.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate7.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate7.Value = Nothing
        '
        'DGcombo7
        '
        Me.DGcombo7.AutoSize = True
        Me.DGcombo7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo7.Bindtext = ""
        Me.DGcombo7.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo7.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo7.DGcolsizes = "80,fill"
        Me.DGcombo7.DGwidth = 0.0!
        Me.DGcombo7.DovoliBrezValidacije = True
        Me.DGcombo7.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo7.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo7.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo7.lbltext = ""
        Me.DGcombo7.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo7.Name = "DGcombo7"
        Me.DGcombo7.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo7.SQLcn = "WIS"
        Me.DGcombo7.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo7.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo7.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo7.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo7.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo7.TabIndex = 44
        Me.DGcombo7.Tag = "Strm"
        Me.DGcombo7.textsize = 80.0!
        '
        'DGcombo8
        '
        Me.DGcombo8.AutoSize = True
        Me.DGcombo8.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo8.Bindtext = ""
        Me.DGcombo8.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo8.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo8.DGcolsizes = "80,fill"
        Me.DGcombo8.DGwidth = 0.0!
        Me.DGcombo8.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo8.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo8.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo8.lbltext = ""
        Me.DGcombo8.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo8.Name = "DGcombo8"
        Me.DGcombo8.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo8.SQLcn = "WIS"
        Me.DGcombo8.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo8.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo8.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo8.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo8.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo8.TabIndex = 43
        Me.DGcombo8.Tag = "KontoDo"
        Me.DGcombo8.textsize = 80.0!
        '
        'DGcombo9
        '
        Me.DGcombo9.AutoSize = True
        Me.DGcombo9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo9.Bindtext = ""
        Me.DGcombo9.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo9.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo9.DGcolsizes = "80,fill"
        Me.DGcombo9.DGwidth = 0.0!
        Me.DGcombo9.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo9.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo9.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo9.lbltext = ""
        Me.DGcombo9.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo9.Name = "DGcombo9"
        Me.DGcombo9.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo9.SQLcn = "WIS"
        Me.DGcombo9.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo9.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo9.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo9.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo9.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo9.TabIndex = 42
        Me.DGcombo9.Tag = "KontoOd"
        Me.DGcombo9.textsize = 80.0!
        '
        'UCdate8
        '
        Me.UCdate8.Location = New System.Drawing.Point(158, 19)
        Me.UCdate8.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate8.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate8.Name = "UCdate8"
        Me.UCdate8.Size = New System.Drawing.Size(89, 22)
        Me.UCdate8.TabIndex = 61
        Me.UCdate8.Tag = "DatumDo"
        Me.UCdate8.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate8.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate8.Value = Nothing
        '
        'UCdate9
        '
        Me.UCdate9.AutoSize = True
        Me.UCdate9.Location = New System.Drawing.Point(36, 19)
        Me.UCdate9.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate9.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate9.Name = "UCdate9"
        Me.UCdate9.Size = New System.Drawing.Size(89, 22)
        Me.UCdate9.TabIndex = 60
        Me.UCdate9.Tag = "DatumOd"
        Me.UCdate9.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate9.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate9.Value = Nothing
        '
        'DGcombo10
        '
        Me.DGcombo10.AutoSize = True
        Me.DGcombo10.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo10.Bindtext = ""
        Me.DGcombo10.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo10.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo10.DGcolsizes = "80,fill"
        Me.DGcombo10.DGwidth = 0.0!
        Me.DGcombo10.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo10.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo10.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo10.lbltext = ""
        Me.DGcombo10.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo10.Name = "DGcombo10"
        Me.DGcombo10.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo10.SQLcn = "GK"
        Me.DGcombo10.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo10.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo10.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo10.sqlwherestring = "opis like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo10.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo10.TabIndex = 63
        Me.DGcombo10.Tag = "TemeljnicaDo"
        Me.DGcombo10.textsize = 80.0!
        '
        'DGcombo11
        '
        Me.DGcombo11.AutoSize = True
        Me.DGcombo11.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo11.Bindtext = ""
        Me.DGcombo11.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo11.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo11.DGcolsizes = "80,fill"
        Me.DGcombo11.DGwidth = 0.0!
        Me.DGcombo11.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo11.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo11.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo11.lbltext = ""
        Me.DGcombo11.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo11.Name = "DGcombo11"
        Me.DGcombo11.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo11.SQLcn = "GK"
        Me.DGcombo11.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo11.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo11.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo11.sqlwherestring = "temeljnica>='#Text#'"
        Me.DGcombo11.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo11.TabIndex = 62
        Me.DGcombo11.Tag = "TemeljnicaOd"
        Me.DGcombo11.textsize = 80.0!
        '
        'UCdate10
        '
        Me.UCdate10.Location = New System.Drawing.Point(158, 19)
        Me.UCdate10.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate10.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate10.Name = "UCdate10"
        Me.UCdate10.Size = New System.Drawing.Size(89, 22)
        Me.UCdate10.TabIndex = 81
        Me.UCdate10.Tag = "DatumDo"
        Me.UCdate10.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate10.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate10.Value = Nothing
        '
        'UCdate11
        '
        Me.UCdate11.AutoSize = True
        Me.UCdate11.Location = New System.Drawing.Point(36, 19)
        Me.UCdate11.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate11.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate11.Name = "UCdate11"
        Me.UCdate11.Size = New System.Drawing.Size(89, 22)
        Me.UCdate11.TabIndex = 80
        Me.UCdate11.Tag = "DatumOd"
        Me.UCdate11.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate11.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate11.Value = Nothing
        '
        'DGcombo12
        '
        Me.DGcombo12.AutoSize = True
        Me.DGcombo12.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo12.Bindtext = ""
        Me.DGcombo12.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo12.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo12.DGcolsizes = "80,fill"
        Me.DGcombo12.DGwidth = 0.0!
        Me.DGcombo12.DovoliBrezValidacije = True
        Me.DGcombo12.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo12.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo12.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo12.lbltext = ""
        Me.DGcombo12.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo12.Name = "DGcombo12"
        Me.DGcombo12.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo12.SQLcn = "WIS"
        Me.DGcombo12.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo12.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo12.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo12.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo12.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo12.TabIndex = 85
        Me.DGcombo12.Tag = "StrmDo"
        Me.DGcombo12.textsize = 80.0!
        '
        'DGcombo13
        '
        Me.DGcombo13.AutoSize = True
        Me.DGcombo13.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo13.Bindtext = ""
        Me.DGcombo13.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo13.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo13.DGcolsizes = "80,fill"
        Me.DGcombo13.DGwidth = 0.0!
        Me.DGcombo13.DovoliBrezValidacije = True
        Me.DGcombo13.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo13.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo13.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo13.lbltext = ""
        Me.DGcombo13.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo13.Name = "DGcombo13"
        Me.DGcombo13.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo13.SQLcn = "WIS"
        Me.DGcombo13.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo13.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo13.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo13.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo13.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo13.TabIndex = 84
        Me.DGcombo13.Tag = "StrmOd"
        Me.DGcombo13.textsize = 80.0!
        '
        'DGcombo14
        '
        Me.DGcombo14.AutoSize = True
        Me.DGcombo14.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo14.Bindtext = ""
        Me.DGcombo14.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo14.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo14.DGcolsizes = "80,fill"
        Me.DGcombo14.DGwidth = 0.0!
        Me.DGcombo14.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo14.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo14.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo14.lbltext = ""
        Me.DGcombo14.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo14.Name = "DGcombo14"
        Me.DGcombo14.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo14.SQLcn = "WIS"
        Me.DGcombo14.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo14.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo14.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo14.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo14.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo14.TabIndex = 83
        Me.DGcombo14.Tag = "KontoDo"
        Me.DGcombo14.textsize = 80.0!
        '
        'DGcombo15
        '
        Me.DGcombo15.AutoSize = True
        Me.DGcombo15.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo15.Bindtext = ""
        Me.DGcombo15.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo15.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo15.DGcolsizes = "80,fill"
        Me.DGcombo15.DGwidth = 0.0!
        Me.DGcombo15.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo15.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo15.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo15.lbltext = ""
        Me.DGcombo15.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo15.Name = "DGcombo15"
        Me.DGcombo15.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo15.SQLcn = "WIS"
        Me.DGcombo15.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo15.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo15.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo15.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo15.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo15.TabIndex = 82
        Me.DGcombo15.Tag = "KontoOd"
        Me.DGcombo15.textsize = 80.0!
        '
        'DGcombo16
        '
        Me.DGcombo16.AutoSize = True
        Me.DGcombo16.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo16.Bindtext = ""
        Me.DGcombo16.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo16.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo16.DGcolsizes = "80,fill"
        Me.DGcombo16.DGwidth = 0.0!
        Me.DGcombo16.DovoliBrezValidacije = True
        Me.DGcombo16.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo16.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo16.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo16.lbltext = ""
        Me.DGcombo16.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo16.Name = "DGcombo16"
        Me.DGcombo16.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo16.SQLcn = "WIS"
        Me.DGcombo16.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo16.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo16.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo16.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo16.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo16.TabIndex = 4
        Me.DGcombo16.Tag = "Strm"
        Me.DGcombo16.textsize = 80.0!
        '
        'DGcombo17
        '
        Me.DGcombo17.AutoSize = True
        Me.DGcombo17.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo17.Bindtext = ""
        Me.DGcombo17.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo17.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo17.DGcolsizes = "80,fill"
        Me.DGcombo17.DGwidth = 0.0!
        Me.DGcombo17.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo17.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo17.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo17.lbltext = ""
        Me.DGcombo17.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo17.Name = "DGcombo17"
        Me.DGcombo17.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo17.SQLcn = "WIS"
        Me.DGcombo17.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo17.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo17.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo17.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo17.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo17.TabIndex = 3
        Me.DGcombo17.Tag = "KontoDo"
        Me.DGcombo17.textsize = 80.0!
        '
        'DGcombo18
        '
        Me.DGcombo18.AutoSize = True
        Me.DGcombo18.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo18.Bindtext = ""
        Me.DGcombo18.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo18.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo18.DGcolsizes = "80,fill"
        Me.DGcombo18.DGwidth = 0.0!
        Me.DGcombo18.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo18.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo18.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo18.lbltext = ""
        Me.DGcombo18.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo18.Name = "DGcombo18"
        Me.DGcombo18.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo18.SQLcn = "WIS"
        Me.DGcombo18.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo18.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo18.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo18.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo18.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo18.TabIndex = 2
        Me.DGcombo18.Tag = "KontoOd"
        Me.DGcombo18.textsize = 80.0!
        '
        'UCdate12
        '
        Me.UCdate12.Location = New System.Drawing.Point(158, 19)
        Me.UCdate12.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate12.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate12.Name = "UCdate12"
        Me.UCdate12.Size = New System.Drawing.Size(89, 22)
        Me.UCdate12.TabIndex = 1
        Me.UCdate12.Tag = "DatumDo"
        Me.UCdate12.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate12.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate12.Value = Nothing
        '
        'UCdate13
        '
        Me.UCdate13.AutoSize = True
        Me.UCdate13.Location = New System.Drawing.Point(36, 19)
        Me.UCdate13.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate13.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate13.Name = "UCdate13"
        Me.UCdate13.Size = New System.Drawing.Size(89, 22)
        Me.UCdate13.TabIndex = 0
        Me.UCdate13.Tag = "DatumOd"
        Me.UCdate13.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate13.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate13.Value = Nothing
        '
        'UCdate14
        '
        Me.UCdate14.Location = New System.Drawing.Point(158, 19)
        Me.UCdate14.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate14.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate14.Name = "UCdate14"
        Me.UCdate14.Size = New System.Drawing.Size(89, 22)
        Me.UCdate14.TabIndex = 21
        Me.UCdate14.Tag = "datumDo"
        Me.UCdate14.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate14.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate14.Value = Nothing
        '
        'UCdate15
        '
        Me.UCdate15.AutoSize = True
        Me.UCdate15.Location = New System.Drawing.Point(36, 19)
        Me.UCdate15.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate15.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate15.Name = "UCdate15"
        Me.UCdate15.Size = New System.Drawing.Size(89, 22)
        Me.UCdate15.TabIndex = 20
        Me.UCdate15.Tag = "DatumOd"
        Me.UCdate15.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate15.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate15.Value = Nothing
        '
        'DGcombo19
        '
        Me.DGcombo19.AutoSize = True
        Me.DGcombo19.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo19.Bindtext = ""
        Me.DGcombo19.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo19.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo19.DGcolsizes = "80,fill"
        Me.DGcombo19.DGwidth = 0.0!
        Me.DGcombo19.DovoliBrezValidacije = True
        Me.DGcombo19.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo19.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo19.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo19.lbltext = ""
        Me.DGcombo19.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo19.Name = "DGcombo19"
        Me.DGcombo19.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo19.SQLcn = "WIS"
        Me.DGcombo19.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo19.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo19.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo19.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo19.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo19.TabIndex = 25
        Me.DGcombo19.Tag = "Strm"
        Me.DGcombo19.textsize = 80.0!
        '
        'DGcombo20
        '
        Me.DGcombo20.AutoSize = True
        Me.DGcombo20.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo20.Bindtext = ""
        Me.DGcombo20.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo20.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo20.DGcolsizes = "80,fill"
        Me.DGcombo20.DGwidth = 0.0!
        Me.DGcombo20.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo20.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo20.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo20.lbltext = ""
        Me.DGcombo20.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo20.Name = "DGcombo20"
        Me.DGcombo20.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo20.SQLcn = "WIS"
        Me.DGcombo20.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo20.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo20.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo20.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo20.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo20.TabIndex = 24
        Me.DGcombo20.Tag = "KontoDo"
        Me.DGcombo20.textsize = 80.0!
        '
        'DGcombo21
        '
        Me.DGcombo21.AutoSize = True
        Me.DGcombo21.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo21.Bindtext = ""
        Me.DGcombo21.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo21.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo21.DGcolsizes = "80,fill"
        Me.DGcombo21.DGwidth = 0.0!
        Me.DGcombo21.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo21.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo21.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo21.lbltext = ""
        Me.DGcombo21.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo21.Name = "DGcombo21"
        Me.DGcombo21.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo21.SQLcn = "WIS"
        Me.DGcombo21.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo21.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo21.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo21.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo21.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo21.TabIndex = 23
        Me.DGcombo21.Tag = "KontoOd"
        Me.DGcombo21.textsize = 80.0!
        '
        'UCdate16
        '
        Me.UCdate16.AutoSize = True
        Me.UCdate16.Location = New System.Drawing.Point(21, 19)
        Me.UCdate16.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate16.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate16.Name = "UCdate16"
        Me.UCdate16.Size = New System.Drawing.Size(89, 22)
        Me.UCdate16.TabIndex = 22
        Me.UCdate16.Tag = "ZacDatum"
        Me.UCdate16.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate16.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate16.Value = Nothing
        '
        'UCdate17
        '
        Me.UCdate17.Location = New System.Drawing.Point(158, 19)
        Me.UCdate17.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate17.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate17.Name = "UCdate17"
        Me.UCdate17.Size = New System.Drawing.Size(89, 22)
        Me.UCdate17.TabIndex = 41
        Me.UCdate17.Tag = "DatumDo"
        Me.UCdate17.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate17.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate17.Value = Nothing
        '
        'UCdate18
        '
        Me.UCdate18.AutoSize = True
        Me.UCdate18.Location = New System.Drawing.Point(36, 19)
        Me.UCdate18.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate18.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate18.Name = "UCdate18"
        Me.UCdate18.Size = New System.Drawing.Size(89, 22)
        Me.UCdate18.TabIndex = 40
        Me.UCdate18.Tag = "DatumOd"
        Me.UCdate18.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate18.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate18.Value = Nothing
        '
        'DGcombo22
        '
        Me.DGcombo22.AutoSize = True
        Me.DGcombo22.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo22.Bindtext = ""
        Me.DGcombo22.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo22.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo22.DGcolsizes = "80,fill"
        Me.DGcombo22.DGwidth = 0.0!
        Me.DGcombo22.DovoliBrezValidacije = True
        Me.DGcombo22.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo22.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo22.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo22.lbltext = ""
        Me.DGcombo22.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo22.Name = "DGcombo22"
        Me.DGcombo22.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo22.SQLcn = "WIS"
        Me.DGcombo22.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo22.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo22.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo22.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo22.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo22.TabIndex = 44
        Me.DGcombo22.Tag = "Strm"
        Me.DGcombo22.textsize = 80.0!
        '
        'DGcombo23
        '
        Me.DGcombo23.AutoSize = True
        Me.DGcombo23.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo23.Bindtext = ""
        Me.DGcombo23.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo23.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo23.DGcolsizes = "80,fill"
        Me.DGcombo23.DGwidth = 0.0!
        Me.DGcombo23.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo23.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo23.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo23.lbltext = ""
        Me.DGcombo23.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo23.Name = "DGcombo23"
        Me.DGcombo23.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo23.SQLcn = "WIS"
        Me.DGcombo23.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo23.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo23.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo23.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo23.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo23.TabIndex = 43
        Me.DGcombo23.Tag = "KontoDo"
        Me.DGcombo23.textsize = 80.0!
        '
        'DGcombo24
        '
        Me.DGcombo24.AutoSize = True
        Me.DGcombo24.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo24.Bindtext = ""
        Me.DGcombo24.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo24.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo24.DGcolsizes = "80,fill"
        Me.DGcombo24.DGwidth = 0.0!
        Me.DGcombo24.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo24.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo24.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo24.lbltext = ""
        Me.DGcombo24.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo24.Name = "DGcombo24"
        Me.DGcombo24.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo24.SQLcn = "WIS"
        Me.DGcombo24.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo24.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo24.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo24.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo24.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo24.TabIndex = 42
        Me.DGcombo24.Tag = "KontoOd"
        Me.DGcombo24.textsize = 80.0!
        '
        'UCdate19
        '
        Me.UCdate19.Location = New System.Drawing.Point(158, 19)
        Me.UCdate19.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate19.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate19.Name = "UCdate19"
        Me.UCdate19.Size = New System.Drawing.Size(89, 22)
        Me.UCdate19.TabIndex = 61
        Me.UCdate19.Tag = "DatumDo"
        Me.UCdate19.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate19.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate19.Value = Nothing
        '
        'UCdate20
        '
        Me.UCdate20.AutoSize = True
        Me.UCdate20.Location = New System.Drawing.Point(36, 19)
        Me.UCdate20.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate20.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate20.Name = "UCdate20"
        Me.UCdate20.Size = New System.Drawing.Size(89, 22)
        Me.UCdate20.TabIndex = 60
        Me.UCdate20.Tag = "DatumOd"
        Me.UCdate20.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate20.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate20.Value = Nothing
        '
        'DGcombo25
        '
        Me.DGcombo25.AutoSize = True
        Me.DGcombo25.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo25.Bindtext = ""
        Me.DGcombo25.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo25.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo25.DGcolsizes = "80,fill"
        Me.DGcombo25.DGwidth = 0.0!
        Me.DGcombo25.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo25.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo25.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo25.lbltext = ""
        Me.DGcombo25.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo25.Name = "DGcombo25"
        Me.DGcombo25.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo25.SQLcn = "GK"
        Me.DGcombo25.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo25.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo25.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo25.sqlwherestring = "opis like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo25.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo25.TabIndex = 63
        Me.DGcombo25.Tag = "TemeljnicaDo"
        Me.DGcombo25.textsize = 80.0!
        '
        'DGcombo26
        '
        Me.DGcombo26.AutoSize = True
        Me.DGcombo26.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo26.Bindtext = ""
        Me.DGcombo26.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo26.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo26.DGcolsizes = "80,fill"
        Me.DGcombo26.DGwidth = 0.0!
        Me.DGcombo26.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo26.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo26.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo26.lbltext = ""
        Me.DGcombo26.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo26.Name = "DGcombo26"
        Me.DGcombo26.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo26.SQLcn = "GK"
        Me.DGcombo26.SQLdropdown = "Select temeljnica as Temeljnica, Opis from Temeljnice"
        Me.DGcombo26.SQLvalid = "Select temeljnica, opis from temeljnice where temeljnica='#Text#'"
        Me.DGcombo26.SQLwherenum = "temeljnica>='#Text#'"
        Me.DGcombo26.sqlwherestring = "temeljnica>='#Text#'"
        Me.DGcombo26.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo26.TabIndex = 62
        Me.DGcombo26.Tag = "TemeljnicaOd"
        Me.DGcombo26.textsize = 80.0!
        '
        'UCdate21
        '
        Me.UCdate21.Location = New System.Drawing.Point(158, 19)
        Me.UCdate21.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate21.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate21.Name = "UCdate21"
        Me.UCdate21.Size = New System.Drawing.Size(89, 22)
        Me.UCdate21.TabIndex = 81
        Me.UCdate21.Tag = "DatumDo"
        Me.UCdate21.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate21.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate21.Value = Nothing
        '
        'UCdate22
        '
        Me.UCdate22.AutoSize = True
        Me.UCdate22.Location = New System.Drawing.Point(36, 19)
        Me.UCdate22.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate22.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate22.Name = "UCdate22"
        Me.UCdate22.Size = New System.Drawing.Size(89, 22)
        Me.UCdate22.TabIndex = 80
        Me.UCdate22.Tag = "DatumOd"
        Me.UCdate22.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate22.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate22.Value = Nothing
        '
        'DGcombo27
        '
        Me.DGcombo27.AutoSize = True
        Me.DGcombo27.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo27.Bindtext = ""
        Me.DGcombo27.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo27.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo27.DGcolsizes = "80,fill"
        Me.DGcombo27.DGwidth = 0.0!
        Me.DGcombo27.DovoliBrezValidacije = True
        Me.DGcombo27.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo27.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo27.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo27.lbltext = ""
        Me.DGcombo27.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo27.Name = "DGcombo27"
        Me.DGcombo27.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo27.SQLcn = "WIS"
        Me.DGcombo27.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo27.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo27.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo27.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo27.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo27.TabIndex = 85
        Me.DGcombo27.Tag = "StrmDo"
        Me.DGcombo27.textsize = 80.0!
        '
        'DGcombo28
        '
        Me.DGcombo28.AutoSize = True
        Me.DGcombo28.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo28.Bindtext = ""
        Me.DGcombo28.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo28.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo28.DGcolsizes = "80,fill"
        Me.DGcombo28.DGwidth = 0.0!
        Me.DGcombo28.DovoliBrezValidacije = True
        Me.DGcombo28.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo28.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo28.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo28.lbltext = ""
        Me.DGcombo28.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo28.Name = "DGcombo28"
        Me.DGcombo28.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo28.SQLcn = "WIS"
        Me.DGcombo28.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo28.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo28.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo28.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo28.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo28.TabIndex = 84
        Me.DGcombo28.Tag = "StrmOd"
        Me.DGcombo28.textsize = 80.0!
        '
        'DGcombo29
        '
        Me.DGcombo29.AutoSize = True
        Me.DGcombo29.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo29.Bindtext = ""
        Me.DGcombo29.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo29.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo29.DGcolsizes = "80,fill"
        Me.DGcombo29.DGwidth = 0.0!
        Me.DGcombo29.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo29.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo29.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo29.lbltext = ""
        Me.DGcombo29.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo29.Name = "DGcombo29"
        Me.DGcombo29.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo29.SQLcn = "WIS"
        Me.DGcombo29.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo29.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo29.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo29.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo29.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo29.TabIndex = 83
        Me.DGcombo29.Tag = "KontoDo"
        Me.DGcombo29.textsize = 80.0!
        '
        'DGcombo30
        '
        Me.DGcombo30.AutoSize = True
        Me.DGcombo30.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo30.Bindtext = ""
        Me.DGcombo30.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo30.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo30.DGcolsizes = "80,fill"
        Me.DGcombo30.DGwidth = 0.0!
        Me.DGcombo30.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo30.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo30.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo30.lbltext = ""
        Me.DGcombo30.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo30.Name = "DGcombo30"
        Me.DGcombo30.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo30.SQLcn = "WIS"
        Me.DGcombo30.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo30.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo30.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo30.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo30.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo30.TabIndex = 82
        Me.DGcombo30.Tag = "KontoOd"
        Me.DGcombo30.textsize = 80.0!
        '
        'DGcombo31
        '
        Me.DGcombo31.AutoSize = True
        Me.DGcombo31.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo31.Bindtext = ""
        Me.DGcombo31.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo31.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo31.DGcolsizes = "80,fill"
        Me.DGcombo31.DGwidth = 0.0!
        Me.DGcombo31.DovoliBrezValidacije = True
        Me.DGcombo31.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo31.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo31.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo31.lbltext = ""
        Me.DGcombo31.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo31.Name = "DGcombo31"
        Me.DGcombo31.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo31.SQLcn = "WIS"
        Me.DGcombo31.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGcombo31.SQLvalid = "Select nalog,  opis from nalogi where nalog  like '%#Text#'"
        Me.DGcombo31.SQLwherenum = "nalog>='#Text#'"
        Me.DGcombo31.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGcombo31.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGcombo31.TabIndex = 4
        Me.DGcombo31.Tag = "Strm"
        Me.DGcombo31.textsize = 80.0!
        '
        'DGcombo32
        '
        Me.DGcombo32.AutoSize = True
        Me.DGcombo32.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo32.Bindtext = ""
        Me.DGcombo32.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo32.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo32.DGcolsizes = "80,fill"
        Me.DGcombo32.DGwidth = 0.0!
        Me.DGcombo32.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo32.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo32.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo32.lbltext = ""
        Me.DGcombo32.Location = New System.Drawing.Point(41, 47)
        Me.DGcombo32.Name = "DGcombo32"
        Me.DGcombo32.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo32.SQLcn = "WIS"
        Me.DGcombo32.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo32.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo32.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo32.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo32.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo32.TabIndex = 3
        Me.DGcombo32.Tag = "KontoDo"
        Me.DGcombo32.textsize = 80.0!
        '
        'DGcombo33
        '
        Me.DGcombo33.AutoSize = True
        Me.DGcombo33.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo33.Bindtext = ""
        Me.DGcombo33.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo33.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo33.DGcolsizes = "80,fill"
        Me.DGcombo33.DGwidth = 0.0!
        Me.DGcombo33.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo33.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo33.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo33.lbltext = ""
        Me.DGcombo33.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo33.Name = "DGcombo33"
        Me.DGcombo33.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo33.SQLcn = "WIS"
        Me.DGcombo33.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGcombo33.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        Me.DGcombo33.SQLwherenum = "konto>='#Text#'"
        Me.DGcombo33.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.DGcombo33.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.DGcombo33.TabIndex = 2
        Me.DGcombo33.Tag = "KontoOd"
        Me.DGcombo33.textsize = 80.0!
        '
        'UCdate23
        '
        Me.UCdate23.Location = New System.Drawing.Point(158, 19)
        Me.UCdate23.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate23.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate23.Name = "UCdate23"
        Me.UCdate23.Size = New System.Drawing.Size(89, 22)
        Me.UCdate23.TabIndex = 1
        Me.UCdate23.Tag = "DatumDo"
        Me.UCdate23.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate23.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate23.Value = Nothing
        '
        'UCdate24
        '
        Me.UCdate24.AutoSize = True
        Me.UCdate24.Location = New System.Drawing.Point(36, 19)
        Me.UCdate24.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdate24.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdate24.Name = "UCdate24"
        Me.UCdate24.Size = New System.Drawing.Size(89, 22)
        Me.UCdate24.TabIndex = 0
        Me.UCdate24.Tag = "DatumOd"
        Me.UCdate24.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdate24.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdate24.Value = Nothing
        '
        'DGcombo34
        '
        Me.DGcombo34.AutoSize = True
        Me.DGcombo34.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGcombo34.Bindtext = ""
        Me.DGcombo34.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGcombo34.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGcombo34.DGcolsizes = "80,fill"
        Me.DGcombo34.DGwidth = 0.0!
        Me.DGcombo34.DovoliBrezValidacije = True
        Me.DGcombo34.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGcombo34.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGcombo34.lblforecolor = System.Drawing.Color.Navy
        Me.DGcombo34.lbltext = ""
        Me.DGcombo34.Location = New System.Drawing.Point(41, 19)
        Me.DGcombo34.Name = "DGcombo34"
        Me.DGcombo34.Size = New System.Drawing.Size(418, 22)
        Me.DGcombo34.SQLcn = "WIS"
        Me.DGcombo34.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
    End Sub

End Class
