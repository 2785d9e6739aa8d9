''' <summary>
''' Edits one set of settings stored in the defvir table through text boxes and check boxes. On
''' load, a row returned by WNDATA.NajdivDR fills the controls. With no row, Load puts built-in
''' defaults into the controls and inserts them at once, so a row exists from then on even if the
''' user cancels. The insert in Load and the update in Confirm use the same 37 column names in the
''' same order, and each value array must stay aligned with its name array. Both buttons close the
''' form by disposing it, and the codes button opens sifKodenamena.
''' </summary>
Public Class sifvnosnastavitev
    Private Sub sifvnosnastavitev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' dr is only read in the branch where NajdivDR returned True, so it is never used while
        ' still Nothing.
        Dim dr As DataRow = Nothing

        ' The VP and payer text boxes share vbmir.Enter_KeyDown, but the code boxes (KodaNeto
        ' through kodarefgordol) and vp12 are not hooked to it.
        AddHandler dob1durs.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler dob2durs.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler dob3durs.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler NazivPO.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler NaslovPO.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler DavcnaPO.KeyDown, AddressOf vbmir.Enter_KeyDown

        AddHandler VPneto.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPmaterialni.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPprispevki.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPdavek.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPodtegljaji.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPmatgordol.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler VPrefgordol.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler vp11.KeyDown, AddressOf vbmir.Enter_KeyDown

        ' The query has no filter, so the form works with whatever row NajdivDR hands back as the
        ' one settings row.
        If WNDATA.NajdivDR(WNDATA.ocnod, "select  * from defvir", dr) Then
            VPneto.Text = vbmir.Fnc(dr("vpneto"))
            VPmaterialni.Text = vbmir.Fnc(dr("vpmaterialni"))
            VPprispevki.Text = vbmir.Fnc(dr("vpprispevki"))
            VPdavek.Text = vbmir.Fnc(dr("VPdavek"))
            VPodtegljaji.Text = vbmir.Fnc(dr("vpodtegljaji"))
            VPmatgordol.Text = vbmir.Fnc(dr("vpmatgordol"))
            VPrefgordol.Text = vbmir.Fnc(dr("vprefgordol"))
            vp11.Text = vbmir.Fnc(dr("vp11"))

            ' The <= " " test compares strings, so an empty value or a single space counts as
            ' unset. If all four tested codes are unset, all seven code boxes get defaults, which
            ' also discards any stored kodaodtegljaji, kodamatgordol and kodarefgordol values. If
            ' any one of the four holds, for example, "SALA", every stored code is kept as is.
            If vbmir.Fnc(dr("kodaneto")) <= " " And vbmir.Fnc(dr("kodamaterialni")) <= " " And vbmir.Fnc(dr("kodaprispevki")) <= " " And vbmir.Fnc(dr("kodadavek")) <= " " _
            Then
                KodaNeto.Text = "SALA"
                Kodamaterialni.Text = "SALA"
                kodaprispevki.Text = "PRCP"
                kodadavek.Text = "TAXS"
                kodaodtegljaji.Text = "ANNI"
                kodamatgordol.Text = "SALA"
                kodarefgordol.Text = "REFU"
                vp12.Text = " "

            Else
                KodaNeto.Text = vbmir.Fnc(dr("kodaneto"))
                Kodamaterialni.Text = vbmir.Fnc(dr("kodamaterialni"))
                kodaprispevki.Text = vbmir.Fnc(dr("kodaprispevki"))
                kodadavek.Text = vbmir.Fnc(dr("kodadavek"))
                kodaodtegljaji.Text = vbmir.Fnc(dr("kodaodtegljaji"))
                kodamatgordol.Text = vbmir.Fnc(dr("kodamatgordol"))
                kodarefgordol.Text = vbmir.Fnc(dr("kodarefgordol"))
                vp12.Text = vbmir.Fnc(dr("vp12"))

            End If

            ' These check boxes take the column values through implicit conversion, while
            ' izpldopust and izpldeldoba further down go through vbmir.Fnb.
            Chk1.Checked = dr("chk1")
            Chk2.Checked = dr("chk2")
            Chk3.Checked = dr("chk3")


            Checkposeznamih.Checked = dr("poseznamih")
            CheckNaracune.Checked = dr("naracune")
            CheckZaprispevke.Checked = dr("zaprispevke")
            CheckZaodtegljaje.Checked = dr("zaodtegljaje")
            CheckMatgordol.Checked = dr("matgordol")
            CheckRefgordol.Checked = dr("refgordol")
            CheckMaterialniposebej.Checked = dr("materialniposebej")
            ' The neto column drives Checkneto and the materialni column drives Checkdodatki, and
            ' the insert and update arrays keep this same pairing.
            Checkneto.Checked = dr("neto")
            Checkdodatki.Checked = dr("materialni")


            dob1durs.Text = vbmir.Fnc(dr("dob1durs"))
            dob2durs.Text = vbmir.Fnc(dr("dob2durs"))
            dob3durs.Text = vbmir.Fnc(dr("dob3durs"))
            NazivPO.Text = vbmir.Fnc(dr("nazivPO"))
            NaslovPO.Text = vbmir.Fnc(dr("naslovPO"))
            DavcnaPO.Text = vbmir.Fnc(dr("davcnaPO"))

            Chkdopust.Checked = vbmir.Fnb(dr("izpldopust"))
            Chkdeldoba.Checked = vbmir.Fnb(dr("izpldeldoba"))

        Else
            ' These defaults apply only when defvir gave no row. The code defaults below match the
            ' ones used for blank codes in the branch above.
            VPneto.Text = "A4029"
            VPmaterialni.Text = "A3229"
            VPprispevki.Text = "A5000"
            VPdavek.Text = "A5200"
            VPodtegljaji.Text = "A4011"
            VPmatgordol.Text = "A3229"
            VPrefgordol.Text = "A4329"
            vp11.Text = " "

            KodaNeto.Text = "SALA"
            Kodamaterialni.Text = "SALA"
            kodaprispevki.Text = "PRCP"
            kodadavek.Text = "TAXS"
            kodaodtegljaji.Text = "ANNI"
            kodamatgordol.Text = "SALA"
            kodarefgordol.Text = "REFU"
            vp12.Text = " "


            Chk1.Checked = False
            Chk2.Checked = False
            Chk3.Checked = False

            Checkposeznamih.Checked = False
            CheckNaracune.Checked = True
            CheckZaprispevke.Checked = True
            CheckZaodtegljaje.Checked = True
            CheckMatgordol.Checked = True
            CheckRefgordol.Checked = True
            CheckMaterialniposebej.Checked = False
            Checkneto.Checked = True
            Checkdodatki.Checked = True
            dob1durs.Text = ""
            dob2durs.Text = ""
            dob3durs.Text = ""
            NazivPO.Text = ""
            NaslovPO.Text = ""
            DavcnaPO.Text = ""

            Chkdopust.Checked = False
            Chkdeldoba.Checked = False

            ' The insert reads the controls after the defaults are set, so the new row matches
            ' what the form shows. zbirpoprejemniku has no control and is always written as False,
            ' here and in the update.
            WNDATA.INSERTDR(WNDATA.ocnod, "defvir", New String() {"VPneto", "VPmaterialni", "VPprispevki", "VPdavek", "VPodtegljaji", "VPmatgordol", _
            "VPrefgordol", "VP11", "chk1", "chk2", "chk3", "poseznamih", "naracune", "zaprispevke", "zaodtegljaje", "matgordol", _
            "refgordol", "materialniposebej", "zbirpoprejemniku", "neto", "materialni", "KodaNeto", "Kodamaterialni", _
            "kodaprispevki", "kodadavek", "kodaodtegljaji", "kodamatgordol", "kodarefgordol", "vp12", "dob1durs", "dob2durs", _
            "dob3durs", "nazivPO", "naslovPO", "davcnaPO", "izpldopust", "izpldeldoba"}, _
            New Object() {VPneto.Text, VPmaterialni.Text, VPprispevki.Text, VPdavek.Text, VPodtegljaji.Text, VPmatgordol.Text, _
                VPrefgordol.Text, vp11.Text, Chk1.Checked, Chk2.Checked, Chk3.Checked, Checkposeznamih.Checked, CheckNaracune.Checked, CheckZaprispevke.Checked, CheckZaodtegljaje.Checked, _
                 CheckMatgordol.Checked, CheckRefgordol.Checked, CheckMaterialniposebej.Checked, False, Checkneto.Checked, _
                  Checkdodatki.Checked, KodaNeto.Text, Kodamaterialni.Text, kodaprispevki.Text, kodadavek.Text, kodaodtegljaji.Text, kodamatgordol.Text, kodarefgordol.Text, vp12.Text, dob1durs.Text, dob2durs.Text, _
                  dob3durs.Text, NazivPO.Text, NaslovPO.Text, DavcnaPO.Text, Chkdopust.Checked, Chkdeldoba.Checked})


        End If
    End Sub

    Private Sub gumbpotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbpotrdi.Click

        ' Every control is written back, whether or not it changed, using the same column order as
        ' the insert in Load. An added setting needs its name and its value at the same position
        ' in both arrays, here and in Load.
        WNDATA.updateDR(WNDATA.ocnod, "defvir", New String() {"VPneto", "VPmaterialni", "VPprispevki", "VPdavek", "VPodtegljaji", "VPmatgordol", _
          "VPrefgordol", "VP11", "chk1", "chk2", "chk3", "poseznamih", "naracune", "zaprispevke", "zaodtegljaje", "matgordol", _
          "refgordol", "materialniposebej", "zbirpoprejemniku", "neto", "materialni", "KodaNeto", "Kodamaterialni", _
          "kodaprispevki", "kodadavek", "kodaodtegljaji", "kodamatgordol", "kodarefgordol", "vp12", "dob1durs", "dob2durs", _
          "dob3durs", "nazivPO", "naslovPO", "davcnaPO", "izpldopust", "izpldeldoba"}, _
          New Object() {VPneto.Text, VPmaterialni.Text, VPprispevki.Text, VPdavek.Text, VPodtegljaji.Text, VPmatgordol.Text, _
              VPrefgordol.Text, vp11.Text, Chk1.Checked, Chk2.Checked, Chk3.Checked, Checkposeznamih.Checked, CheckNaracune.Checked, CheckZaprispevke.Checked, CheckZaodtegljaje.Checked, _
               CheckMatgordol.Checked, CheckRefgordol.Checked, CheckMaterialniposebej.Checked, False, Checkneto.Checked, _
                Checkdodatki.Checked, KodaNeto.Text, Kodamaterialni.Text, kodaprispevki.Text, kodadavek.Text, kodaodtegljaji.Text, kodamatgordol.Text, kodarefgordol.Text, vp12.Text, dob1durs.Text, dob2durs.Text, _
                dob3durs.Text, NazivPO.Text, NaslovPO.Text, DavcnaPO.Text, Chkdopust.Checked, Chkdeldoba.Checked}, "")

        ' Dispose runs straight after the update, so the form closes as soon as the write call
        ' returns.
        Me.Dispose()
    End Sub

    Private Sub gumbpreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbpreklici.Click
        ' Closes without saving, but on a first open the default row inserted by Load stays in
        ' defvir.
        Me.Dispose()
    End Sub

    Private Sub ButtonKode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKode.Click
        ' Opens sifKodenamena through vbmir.ShowForm. Nothing here refreshes the code boxes
        ' afterwards, so they keep the values loaded at open.
        vbmir.ShowForm(sifKodenamena, True, FormWindowState.Normal)
    End Sub


End Class
