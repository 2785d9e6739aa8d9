' Edits rows of the rek2 table in a grid and a set of input fields, each row joined to the
' employee's surname and name from sifzaposleni. On load, odpriDS fills dsTABELA, binds the grid
' and navigator to TABELABindingSource, and binds each field through bindOD. Entering a field with
' no current row calls NoviZapis. The first text change after setChangeEvents(True) enables Shrani
' and preklici, locks the grid through TabelaEnabled(False) and detaches the change handlers.
' Validating delavec or sd copies looked-up values into the row. An sd whose doh.rek starts with
' 170 shows GumbNepremicnine.
Option Strict Off
Option Explicit On
Imports CYTELIO.vbmir
Imports CYTELIO.WNDATA

Partial Public Class Vrek2
  Inherits System.Windows.Forms.Form

  Friend WithEvents dgcolsd As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgcolvrstaizplacila As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgcoldatumo As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgcoldatumi As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgcolznesek As CYTELIO.DGNumericColumn
  Friend WithEvents dgcolneto As CYTELIO.DGNumericColumn
  Friend WithEvents dgcoltemeljnica As System.Windows.Forms.DataGridViewTextBoxColumn
  ''' <summary>
  ''' neizplacano, Povracila2, Povracila3 and sifrabonitete share the change tracking, Enter hook
  ''' and binding of the other fields. A new field must be added to setChangeEvents, sif_Load,
  ''' bindOD and bindODclear to behave the same way.
  ''' </summary>
  Friend WithEvents neizplacano As CYTELIO.NumericTextbox
  Public WithEvents Label16 As System.Windows.Forms.Label
  Public WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
  Friend WithEvents GumbNepremicnine As System.Windows.Forms.Button
  Public WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Povracila3 As CYTELIO.NumericTextbox
  Public WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Povracila2 As CYTELIO.NumericTextbox
  Public WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents sifrabonitete As System.Windows.Forms.TextBox

  ''' <summary>
  ''' With postavi True, the recursive call first removes every handler, so adding them again never
  ''' attaches RS_TextChanged twice to a control. RemoveHandler on a handler that is not attached
  ''' does nothing. Both branches list the same 18 controls and must be kept in step.
  ''' </summary>
  Public Sub setChangeEvents(ByVal postavi As Boolean)
    If postavi Then 'proži funkcijo da ker ponuja vse možnosti eventov
      setChangeEvents(False)
      AddHandler delavec.TextChanged, AddressOf RS_TextChanged
      AddHandler opis.TextChanged, AddressOf RS_TextChanged
      AddHandler znesek.TextChanged, AddressOf RS_TextChanged
      AddHandler sd.TextChanged, AddressOf RS_TextChanged
      AddHandler olajsava.TextChanged, AddressOf RS_TextChanged
      AddHandler osnova.TextChanged, AddressOf RS_TextChanged
      AddHandler dodatnaolajsava.TextChanged, AddressOf RS_TextChanged
      AddHandler prejemek2.TextChanged, AddressOf RS_TextChanged

      AddHandler Boniteta.TextChanged, AddressOf RS_TextChanged
      AddHandler Stroskinad.TextChanged, AddressOf RS_TextChanged
      AddHandler povracila.TextChanged, AddressOf RS_TextChanged
      AddHandler Povracila2.TextChanged, AddressOf RS_TextChanged
      AddHandler Povracila3.TextChanged, AddressOf RS_TextChanged
      AddHandler sifrabonitete.TextChanged, AddressOf RS_TextChanged
      AddHandler neizplacano.TextChanged, AddressOf RS_TextChanged
      AddHandler neto.TextChanged, AddressOf RS_TextChanged
      AddHandler Datumi.TextChanged, AddressOf RS_TextChanged
      AddHandler datumo.TextChanged, AddressOf RS_TextChanged
    Else
      RemoveHandler delavec.TextChanged, AddressOf RS_TextChanged
      RemoveHandler opis.TextChanged, AddressOf RS_TextChanged
      RemoveHandler znesek.TextChanged, AddressOf RS_TextChanged
      RemoveHandler sd.TextChanged, AddressOf RS_TextChanged
      RemoveHandler olajsava.TextChanged, AddressOf RS_TextChanged
      RemoveHandler osnova.TextChanged, AddressOf RS_TextChanged
      RemoveHandler dodatnaolajsava.TextChanged, AddressOf RS_TextChanged
      RemoveHandler prejemek2.TextChanged, AddressOf RS_TextChanged

      RemoveHandler Boniteta.TextChanged, AddressOf RS_TextChanged
      RemoveHandler Stroskinad.TextChanged, AddressOf RS_TextChanged
      RemoveHandler povracila.TextChanged, AddressOf RS_TextChanged
      RemoveHandler Povracila2.TextChanged, AddressOf RS_TextChanged
      RemoveHandler Povracila3.TextChanged, AddressOf RS_TextChanged
      RemoveHandler sifrabonitete.TextChanged, AddressOf RS_TextChanged
      RemoveHandler neizplacano.TextChanged, AddressOf RS_TextChanged

      RemoveHandler neto.TextChanged, AddressOf RS_TextChanged
      RemoveHandler Datumi.TextChanged, AddressOf RS_TextChanged
      RemoveHandler datumo.TextChanged, AddressOf RS_TextChanged
    End If


  End Sub
  ''' <summary>
  ''' Runs on the first text change after tracking was attached. Unless Vcancel is set, it enables
  ''' Shrani and preklici, locks the grid and detaches all handlers, so later keystrokes in the same
  ''' edit skip this work. While Vcancel is set, the handlers stay attached.
  ''' </summary>
  Private Sub RS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    If Not Vcancel Then
      If Not Shrani.Enabled Then Shrani.Enabled = True
      If Not preklici.Enabled Then preklici.Enabled = True
      TabelaEnabled(False)
      setChangeEvents(False)
    End If
  End Sub
  ''' <summary>
  ''' Runs when any hooked field gets focus. With no current row and Vcancel not set, NoviZapis runs
  ''' first, so typing always has a row to land in. Because setChangeEvents removes before adding,
  ''' moving through several fields still leaves one handler per control.
  ''' </summary>
  Private Sub postavka_enter(ByVal sender As Object, ByVal e As System.EventArgs)
    If Not Vcancel Then
      If IsNothing(TABELABindingSource.Current) Then
        NoviZapis()
      End If
    End If
    If Not Vedit Then setChangeEvents(True)


  End Sub
  ''' <summary>
  ''' odpriDS must bind the source before MoveLast and Citaj_TABformo work on the grid. Enter
  ''' handlers are attached once here, while TextChanged handlers are attached and detached as
  ''' editing goes on.
  ''' </summary>
  Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    odpriDS()
    DGtabela.Focus()

    TABELABindingSource.MoveLast()
    Citaj_TABformo(Me, DGtabela, "", True)
    Zadnji_cas = Now

    vrstaposla.Text = "A3329"
    AddHandler DGtabela.Leave, AddressOf DGtabela_Leave

    AddHandler delavec.Enter, AddressOf postavka_enter
    AddHandler opis.Enter, AddressOf postavka_enter
    AddHandler znesek.Enter, AddressOf postavka_enter
    AddHandler sd.Enter, AddressOf postavka_enter
    AddHandler olajsava.Enter, AddressOf postavka_enter
    AddHandler osnova.Enter, AddressOf postavka_enter
    AddHandler dodatnaolajsava.Enter, AddressOf postavka_enter
    AddHandler prejemek2.Enter, AddressOf postavka_enter

    AddHandler Boniteta.Enter, AddressOf postavka_enter
    AddHandler Stroskinad.Enter, AddressOf postavka_enter
    AddHandler povracila.Enter, AddressOf postavka_enter
    AddHandler Povracila2.Enter, AddressOf postavka_enter
    AddHandler Povracila3.Enter, AddressOf postavka_enter
    AddHandler sifrabonitete.Enter, AddressOf postavka_enter
    AddHandler neizplacano.Enter, AddressOf postavka_enter
    AddHandler datumo.Enter, AddressOf postavka_enter
    AddHandler Datumi.Enter, AddressOf postavka_enter

    ' Only opis and sifrabonitete get vbmir.Enter_KeyDown.
    AddHandler opis.KeyDown, AddressOf vbmir.Enter_KeyDown
    AddHandler sifrabonitete.KeyDown, AddressOf vbmir.Enter_KeyDown
  End Sub

  Private Sub mybase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    DGtabela.Focus()

  End Sub

  ''' <summary>
  ''' Shrani_TABformo runs before the decision, so it is called even when closing is then cancelled.
  ''' A delavec that is empty or a lone space counts as an abandoned row. preklici is enabled first
  ''' because PerformClick does nothing on a disabled button, and the form then closes. Otherwise an
  ''' enabled Shrani, meaning pending changes, blocks closing.
  ''' </summary>
  Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Shrani_TABformo(Me, DGtabela)
    If delavec.Text <= " " Then
      preklici.Enabled = True
      preklici.PerformClick()
      e.Cancel = False

    Else
      If Shrani.Enabled Then
        MsgBox("Spremembe še niso shranjene! Izberi SHRANI as PREKLIČI", MsgBoxStyle.Information, "Opozorilo")
        e.Cancel = True
      Else
        e.Cancel = False
      End If

    End If

  End Sub
  Private Sub DGtabela_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown

    ' Insert in the grid starts a new record, the same as entering a field with no current row.
    If e.KeyCode = Keys.Insert Then


      NoviZapis()
    End If


  End Sub
  Public Sub odpriDS()

    ' The left outer join on delavec = oznaka keeps rek2 rows that have no matching employee;
    ' their priimek and ime come back null.
    Dim selC As String = "Select rek2.*, sifz.priimek as priimek, sifz.ime as ime from rek2"


    selC = selC & "  left outer join (select oznaka, priimek, ime from sifzaposleni) as sifz on rek2.delavec=sifz.oznaka "

    'selh1 Izračun mesečne osnove. 
    'ta podatek je za mene tisti znesek ki ga naj bruto plača 
    'injih mora še pomnožit z prispevki in jih vnest v mesečno to je mesečna olajšava osnova ipd.

    Dim selh1 As String = "Select * from rek2 "

    Try
      ' SamoNovi is cleared before the load, so even if getdsSchema throws, every later call uses
      ' getds.
      If SamoNovi Then
        SamoNovi = False
        dsTABELA = WNDATA.getdsSchema(ocnod, selC, DAtabela, True, dsTABELA, selh1)


      Else
        dsTABELA = WNDATA.getds(ocnod, selC, DAtabela, True, dsTABELA, selh1)

      End If
      daaddhanlerREK2(DAtabela)

      ' Set before DataSource so the grid shows only its declared columns, not one per column of
      ' the joined query.
      DGtabela.AutoGenerateColumns = False
      TABELABindingSource.DataSource = dsTABELA.Tables(0)

      DGtabela.DataSource = TABELABindingSource

      TabelabindingNavigator.BindingSource = TABELABindingSource


      bindOD()

      ' A fresh load starts in browse mode with nothing pending to save or cancel. If the load
      ' throws, only the message is shown and these states are not reset.
      Shrani.Enabled = False
      preklici.Enabled = False
      TabelaEnabled(True)
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub
  ''' <summary>
  ''' Last sd value whose doh lookup ran, so moving between rows with the same sd runs no query.
  ''' </summary>
  Dim oldVd As String
  Private Sub TABELABindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TABELABindingSource.CurrentChanged

    If Not IsNothing(TABELABindingSource.Current) AndAlso Not vbmir.Fnc(TABELABindingSource.Current("sd")) = oldVd Then
      oldVd = vbmir.Fnc(TABELABindingSource.Current("sd"))

      Dim selekt = "Select rek from  doh where sifra = @sifra"

      Dim rez As String = ""

      Najdiv(ocnod, Sqlpar(selekt, {oldVd}), rez)
      ' Only a rek whose first three characters are 170 shows the button. No match leaves rez
      ' empty, and the button is hidden.
      If Strings.Left(rez, 3) = "170" Then
        setgumbnep(True)
      Else
        setgumbnep(False)
      End If

    End If
  End Sub
  ''' <summary>
  ''' A row with a non-null id is a stored row, so the form returns to browse mode. A new row with a
  ''' DBNull id keeps its edit state.
  ''' </summary>
  Private Sub TABELABindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TABELABindingSource.PositionChanged
    Dim dataRV As DataRowView
    Dim jejekoda As Boolean
    ' Mono raises PositionChanged while the data source is set, with the position still -1.
    If TABELABindingSource.Position < 0 Then Exit Sub
    dataRV = TABELABindingSource.Current
    jejekoda = False

    If Not IsNothing(dataRV) Then
      If Not IsDBNull(dataRV.Item("id")) Then
        Shrani.Enabled = False
        preklici.Enabled = False

        TabelaEnabled(True)
        Vtabeli = True
        Vpositionchange = False
      End If
    End If

  End Sub

  Private Sub delavec_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles delavec.Validated
    If delavec.Text > " " Then
      ' Surname and name go straight into the row, so the grid's joined columns update without a
      ' reload.
      TABELABindingSource.Current("priimek") = delavec.Validfields(0)
      TABELABindingSource.Current("ime") = delavec.Validfields(1)
      'ne rabim v Validsql stavka je vrnilo vrednost
      If Val(vbmir.Fnc(delavec.Validfields(2))) > 0 Then
        dodatnaolajsava.SetValue = Val(vbmir.Fnc(delavec.Validfields(2)))
      End If

    End If
  End Sub
  Private Sub sd_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles sd.Validated
    If sd.Text > " " Then

      ' Only the first 30 characters of the label text are stored.
      TABELABindingSource.Current("vrstaizplacila") = Strings.Left(sd.lbltext, 30) 'je nepotrebno ker je v ds ja saj je vnešeno na rek2 TABELA ds

      olajsava.SetValue = sd.Validfields(0)
      'najdi obvezni delež s sifpre shrani v osnova.setvalue
      Dim sel = "select MAX(PROCENT)  from prisprek  where TIP='7' AND sd=@sd "
      Dim obvez As Decimal
      ' osnova takes the largest PROCENT among prisprek rows with TIP 7 for this sd. If the lookup
      ' fails or gives 0 or less, osnova is 0.
      If Najdiv(ocnod, Sqlpar(sel, {sd.Text}), obvez) AndAlso obvez > 0 Then
        osnova.SetValue = obvez
      Else
        osnova.SetValue = 0
      End If
      'določi gumb za nepremičnine
      Dim selekt = "Select rek from  doh where sifra = @sifra"
      Dim rez As String = ""

      Najdiv(ocnod, Sqlpar(selekt, {sd.Text}), rez)
      If Strings.Left(rez, 3) = "170" Then
        setgumbnep(True)
      Else
        setgumbnep(False)
      End If

    End If
  End Sub
  ''' <summary>
  ''' When shown, the button takes space from opis, which then ends 15 pixels to its left. For
  ''' example, opis.Left 100 and button Left 400 give width 285. When hidden, opis stretches to the
  ''' right edge of sd: sd.Left 300 with width 250 gives 450.
  ''' </summary>
  Public Sub setgumbnep(ByVal jevis As Boolean)
    If jevis Then
      opis.Width = GumbNepremicnine.Left - opis.Left - 15
      GumbNepremicnine.Visible = True
    Else
      GumbNepremicnine.Visible = False
      opis.Width = sd.Left + sd.Width - opis.Left

    End If
  End Sub


  Private Sub Iscizap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Iscizap.Click
    ShowForm(sifzaposleni, False, FormWindowState.Normal)
  End Sub
  Private Sub Iscidoh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Iscidoh.Click
    sifdohodnine.Show()
  End Sub
  ''' <summary>
  ''' Each field is bound to the column of the same name in TABELABindingSource, so these names must
  ''' match the columns returned by odpriDS's query.
  ''' </summary>
  Public Sub bindOD()
    'Vse podatke sem glih vpisu v novo tabelo za prikaz v knjigi 
    'to je glih zaradi zvezb in kasnjega razume kaj si vpisou v knjigo
    'pa ker je prepletene in na isti tabelu diferenčni knjigo in knjigo z odmerjenim dohodkom SOD se da lažje določit kaj si fakturiu

    Bind(delavec, TABELABindingSource, "delavec")
    Bind(opis, TABELABindingSource, "opis")
    Bind(sd, TABELABindingSource, "sd")
    Bind(znesek, TABELABindingSource, "znesek")


    Bind(olajsava, TABELABindingSource, "olajsava")
    Bind(osnova, TABELABindingSource, "osnova")
    Bind(dodatnaolajsava, TABELABindingSource, "dodatnaolajsava")
    Bind(prejemek2, TABELABindingSource, "prejemek2")

    Bind(Boniteta, TABELABindingSource, "boniteta")
    Bind(Stroskinad, TABELABindingSource, "stroskinad")
    Bind(povracila, TABELABindingSource, "povracila")
    Bind(Povracila2, TABELABindingSource, "povracila2")
    Bind(Povracila3, TABELABindingSource, "povracila3")
    Bind(sifrabonitete, TABELABindingSource, "sifrabonitete")
    Bind(neizplacano, TABELABindingSource, "neizplacano")
    Bind(neto, TABELABindingSource, "neto")

    Bind(Datumi, TABELABindingSource, "datumi")
    Bind(datumo, TABELABindingSource, "datumo")

  End Sub
  ''' <summary>
  ''' Clears the bindings of the same 18 controls that bindOD binds, so both lists must change
  ''' together.
  ''' </summary>
  Public Sub bindODclear()
    delavec.DataBindings.Clear()
    opis.DataBindings.Clear()
    sd.DataBindings.Clear()
    znesek.DataBindings.Clear()

    olajsava.DataBindings.Clear()
    osnova.DataBindings.Clear()
    dodatnaolajsava.DataBindings.Clear()
    prejemek2.DataBindings.Clear()

    Boniteta.DataBindings.Clear()
    Stroskinad.DataBindings.Clear()
    povracila.DataBindings.Clear()
    Povracila2.DataBindings.Clear()
    Povracila3.DataBindings.Clear()
    sifrabonitete.DataBindings.Clear()
    neizplacano.DataBindings.Clear()
    neto.DataBindings.Clear()
    Datumi.DataBindings.Clear()
    datumo.DataBindings.Clear()

  End Sub
End Class
