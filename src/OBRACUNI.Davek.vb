' Works out the monthly income tax for one worker and writes it as a tax line into prometp.
' obrac_davka sums the worker's open pay rows for the current accounting date and subtracts
' mprispevkov to get the tax base. It then picks a fixed rate, minimal, pop or bracket method from
' worker flags and the nacindoh of the current TABELABindingSource row. The fixed and minimal
' methods insert a row with sifra "99", subtract the tax from modtosnova and store it in
' mdohodnina. po_lestvici applies the davek brackets to a monthly amount.
Imports System.Data
Imports System.Math
Imports WNDataSetTableAdapters
Partial Public Class OBRACUNI
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Amount subtracted from the summed pay to form the base; in the bracket branch only the
  ''' strokovni share of it is taken off.
  ''' </summary>
  Private mprispevkov As Decimal

  Private Sub obrac_davka(ByVal rsdel As System.Data.DataRowView)
    ' 31/1-98 spremenjen obracun davka tako da uposteva tudi neizplacano od javkov. na dohodnino
    Dim dohodnina As Decimal = 0
    Dim vsoto As Decimal = 0    ' ta nima v rezultat obracunska davka
    Dim za_dohodnino As Decimal = 0      ' ta rsdel samo v dohodnino
    Dim VP_prometsql As String
    Dim rsvsota As DataRow = Nothing
    Dim VP_prometsql1 As String
    ' Quotes in oznaka are doubled so that the value stays a valid SQL string literal.
    VP_prometsql1 = "Select sum(vrednost) as svrednost, sum(neizplacano) as sneizplacano from prometvp where delavec='" & Replace(rsdel.Item("oznaka") & "", "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
    VP_prometsql = VP_prometsql1 & " and status='O' and sk_za_doh > ' '"
    ' Reset here so that a worker with no matching rows does not keep the previous worker's tax
    ' and gross amounts.
    mdohodnina = 0
    mbrutozadoh = 0
    '  ----- obrac davke glede na flag  v delavcih ------------------------------
    ' ... z procentrov. stopnjo..., ali drugi delodjalec, ali ..
    If WNDATA.NajdivDR(WNDATA.ocnod, VP_prometsql, rsvsota) Then
      ' SUM returns null when no rows match, so vsoto stays 0 and the fixed and minimal methods,
      ' which need a positive base, write nothing.
      If Not IsDBNull(rsvsota("svrednost")) Then
        vsoto = Fn(rsvsota("svrednost")) + Fn(rsvsota("sneizplacano")) - mprispevkov
        mbrutozadoh = Fn(rsvsota("svrednost"))
      End If
    End If

    ' And binds tighter than Or, so this reads: a nonzero rate and either (nonresident with a
    ' decision) or another employer or (tax benefit with another contract).
    If Fn(rsdel("stopnjadohodnine")) <> 0 And _
        (rsdel("nerezident") And Fnc(rsdel("mednarodnaodlocba")) > " " Or rsdel("drugidelodajalec") Or Fnb(rsdel("davcnaugodnost")) And Fnc(rsdel("drugapogodba")) > " ") Then
      obracunaj_fiksno_stopnjo(rsdel, vsoto)
    ElseIf TABELABindingSource.Current("nacindoh") = "M" Then
      obrac_min_davka(rsdel, vsoto)
    ElseIf TABELABindingSource.Current("nacindoh") = "P" Or TABELABindingSource.Current("nacindoh") = "K" Or TABELABindingSource.Current("nacindoh") = "S" Then
      obrac_pop_davka(rsdel, vsoto)
    Else
      Dim za_dohodninoV As Decimal
      ' to je sedaj obracun samo glede na strokovni
      VP_prometsql1 = "Select sum(vrednost) as svrednost, sum(neizplacano) as sneizplacano from prometvp left outer join vp on prometvp.vp=vp.sifra where vp.aoprek='P' and delavec='" & Replace(rsdel.Item("oznaka") & "", "'", "''") & "' and datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("datumo"))
      VP_prometsql = VP_prometsql1 & " and status='O' and prometvp.sk_za_doh > ' '"

      If WNDATA.NajdivDR(WNDATA.ocnod, VP_prometsql, rsvsota) Then
        If Not IsDBNull(rsvsota("svrednost")) Then
          za_dohodnino = Fn(rsvsota("svrednost")) + Fn(rsvsota("sneizplacano"))
          ' Contributions are split in proportion to this share of the whole, e.g. 600 of 1000
          ' with mprispevkov 200 removes 120, leaving 480.
          za_dohodninoV = Round(za_dohodnino / vsoto * mprispevkov, decmest)
          za_dohodnino -= za_dohodninoV
        End If
      End If
      obracunaj_davek(rsdel, vsoto, za_dohodnino)

    End If

  End Sub

  Private Sub obracunaj_fiksno_stopnjo(ByVal rsdel As DataRowView, ByVal mosnova As Decimal)
    Dim davek As Decimal = 0
    Dim nacin_izracuna As String
    Dim odlocba As String
    Dim procent As Decimal
    nacin_izracuna = "3"
    odlocba = ""
    If mosnova > 0 Then
      ' Base 1000 at rate 25 gives davek 250; procent is then derived back from the rounded tax,
      ' so the stored rate matches the stored amount.
      davek = Round(mosnova * Fn(rsdel.Item("stopnjadohodnine")) / 100, decmest)
      procent = Round((davek / mosnova * 100), decmest)
      ' The other-employer flag is tested first, so a worker who is also a nonresident still gets
      ' method "3".
      If rsdel("drugidelodajalec") Then
        nacin_izracuna = "3"
        odlocba = ""
      ElseIf rsdel("nerezident") And Fnc(rsdel("mednarodnaodlocba")) > " " Then
        nacin_izracuna = "4"
        odlocba = Fnc(rsdel("mednarodnapogodba"))
      Else '  to pa ni vec poseben nacin, ampak se vpise v SIFRO - VRSTA PRIHODKA
        nacin_izracuna = "5"
        odlocba = Fnc(rsdel("drugapogodba"))
      End If
      WNDATA.INSERTDR(WNDATA.ocnod, "prometp", {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", _
          "neplacano", "status", "osnova", "sk_za_doh", "olajsava", _
          "Tip", "Tipobracuna", "sk_prisp", "uporabnik", "datum_spremembe", "nacinizracuna", "olajsavasplosna", _
          "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, _
                                             {rsdel.Item("oznaka"), TABELABindingSource.Current("datumo"), _
                Fnc(rsdel.Item("strm")), "99", procent, davek, _
          0, "O", mosnova, old_sk_zadoh, 0, _
                                             "5", TABELABindingSource.Current("tip"), "01", m_userlog, Now, nacin_izracuna, 0, 0, 0, odlocba})
      modtosnova = modtosnova - davek
      mdohodnina = davek
    End If
  End Sub

  Private Sub obrac_min_davka(ByVal rsdel As DataRowView, ByVal mosnova As Decimal)
    '  ----- nacin obracuna =K ALI M potem , ko se obrac S ------------------------------ '
    Dim davek As Decimal
    Dim procent As Decimal = 16

    davek = 0
    If mosnova > 0 Then

      ' The query is ordered by zg_meja, so the rate of the lowest bracket comes first; 16 is the
      ' starting value passed in.
      WNDATA.Najdiv(WNDATA.ocnod, "Select  procent from davek order by zg_meja", procent)

      davek = Round(mosnova * procent / 100, decmest)
      WNDATA.INSERTDR(WNDATA.ocnod, "prometp", {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", _
            "neplacano", "status", "osnova", "sk_za_doh", "olajsava", _
            "Tip", "Tipobracuna", "sk_prisp", "uporabnik", "datum_spremembe", "nacinizracuna", "olajsavasplosna", _
            "olajsavapovecana", "olajsavainvalidnost", "odlocba"}, _
                                               {rsdel.Item("oznaka"), TABELABindingSource.Current("datumo"), _
                  Fnc(rsdel.Item("strm")), "99", procent, davek, _
            0, "O", mosnova, old_sk_zadoh, 0, _
                                               "5", TABELABindingSource.Current("tip"), "01", m_userlog, Now, "2", 0, 0, 0, ""})
      modtosnova = modtosnova - davek
      mdohodnina = davek
    End If
  End Sub

  Friend Function po_lestvici(ByVal mosnova As Decimal) As Decimal
    Dim dohodnina, odmeno As Decimal
    Dim rsV As DataTable
    Dim rsP As DataRow

    rsV = WNDATA.getdt(WNDATA.ocnod, "Select * from davek order by zg_meja")
    dohodnina = 0
    odmeno = 0
    For Each rsP In rsV.Rows ' spodnji del lestvice najprej
      ' zg_meja is an annual limit, divided by 12 to compare with a monthly base. With brackets
      ' 12000 at 10% and 36000 at 20%, a base of 2000 is taxed 100 on the first 1000 and then 200
      ' on the next 1000, giving 300.
      If mosnova <= rsP.Item("zg_meja") / 12 Then
        dohodnina += Round(((mosnova - odmeno / 12) * rsP.Item("procent")) / 100, decmest)
        Exit For
      End If
      ' The base is above this bracket, so the whole span from the previous limit is taxed and
      ' odmeno moves up. Income above the last limit adds nothing more, and with no rows the
      ' result is 0.
      dohodnina += Round(((rsP.Item("zg_meja") / 12 - odmeno / 12) * rsP.Item("procent")) / 100, decmest)
      odmeno = rsP.Item("zg_meja")
    Next
    po_lestvici = dohodnina

  End Function

End Class
