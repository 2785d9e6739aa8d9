''' <summary>
''' Employees: the list (sifzaposleni), the card (Vkadri), the split by cost centre (sifdelstrm) and
''' the forms opened from them, through their own handlers on temp copies of the databases.
''' Message boxes are answered in turn (else OK/Yes) and their texts kept; modal forms get the
''' queued action for their type.
''' </summary>
Public Class ZaposleniTests
    Inherits Baze
    ''' <summary>
    ''' Button texts to click on the next message boxes, in order. The head of the queue is removed
    ''' only when a box shows a button with that text.
    ''' </summary>
    Private odgovori As New Queue(Of String)
    ''' <summary>
    ''' The text of every message box the timer answered, in the order they came, for the tests to
    ''' check.
    ''' </summary>
    Private sporocila As New List(Of String)
    ''' <summary>
    ''' Actions for modal forms, keyed by form type name. Only the head is matched, so dialogs must
    ''' come in the queued order.
    ''' </summary>
    Private dialogi As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    ''' <summary>
    ''' Report forms noticed by the timer, each kept once, in the order they appeared.
    ''' </summary>
    Private izpisi As New List(Of Frmotisk)
    ''' <summary>
    ''' This timer polls the open forms every 50 ms. Its ticks also run while a modal message box or
    ''' dialog pumps messages, and that is what lets it answer them.
    ''' </summary>
    Private WithEvents ura As New Timer With {.Interval = 50}

    Public Sub New()
        MyBase.New(True, "OD.MDB", "OD_log.mdb", "PARTNER.MDB", "WISSIF.MDB")
        zapriOkna = True
        vbmir.M_nivo = "01"
        ' Forms that read INIAccess.iniP find the izpisi folder beside the test binaries.
        INIAccess.iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        ' The timer starts last, after the setup, so it only sees forms the tests open.
        ura.Start()
    End Sub

    Public Overrides Sub Dispose()
        ' The timer goes first, so no tick runs while the base class tears down the forms and
        ' databases.
        ura.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        ' The query runs over izpisi itself, so ToList materializes the new forms before AddRange
        ' changes the list.
        izpisi.AddRange(Application.OpenForms.OfType(Of Frmotisk).Except(izpisi).ToList)
        ' A snapshot is taken because clicking a button or running an action can close forms and
        ' change OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' The message box form is found by its type name and its text is read from the private
            ' field msgbox_text, because neither is public.
            If f.GetType.Name = "MessageBoxForm" Then
                Dim besedilo As String = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                Dim gumbi = f.Controls.OfType(Of Button).ToList
                ' The & mnemonic markers are removed before comparing button texts, so "&Yes"
                ' matches "Yes".
                Dim izbran = gumbi.FirstOrDefault(Function(b) odgovori.Count > 0 AndAlso b.Text.Replace("&", "") = odgovori.Peek)
                ' When no queued answer fits, OK or Yes is clicked.
                If izbran Is Nothing Then izbran = gumbi.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK" OrElse b.Text.Replace("&", "") = "Yes")
                ' A box whose button is not visible yet is left alone and tried on the next tick.
                ' Exit Sub still ends the tick, so at most one box is handled per tick.
                If izbran IsNot Nothing AndAlso izbran.Visible Then
                    ' The queue is consumed only when the queued answer itself was clicked. An OK
                    ' fallback leaves the answer waiting for a later box.
                    If odgovori.Count > 0 AndAlso izbran.Text.Replace("&", "") = odgovori.Peek Then odgovori.Dequeue()
                    sporocila.Add(besedilo)
                    izbran.PerformClick()
                End If
                Exit Sub
            ElseIf dialogi.Count > 0 AndAlso f.GetType.Name = dialogi.Peek.Key AndAlso f.Modal AndAlso f.Visible Then
                ' The timer is paused during the action, so the clicks inside it cannot re-enter
                ' ura_Tick. It is dequeued first so that it runs only once.
                ura.Stop()
                Dim d = dialogi.Dequeue
                d.Value.Invoke(f)
                ura.Start()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>A private handler or member of the form, called by name.</summary>
    Private Shared Function Klic(obj As Object, ime As String, ParamArray args() As Object) As Object
        ' The name must be unique among the form's instance methods, because GetMethod with
        ' binding flags alone throws on overloads. An exception from the handler arrives wrapped
        ' in a TargetInvocationException.
        Return obj.GetType.GetMethod(ime, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(obj, args)
    End Function

    ''' <summary>Types the value into the control and writes it through its bindings, as leaving it does.</summary>
    Private Shared Sub Vpisi(ctl As Control, v As Object)
        ' Strings go into Text. Any other value is assigned to the control's Value property by
        ' late binding, so dates and numbers need a control that has Value.
        If TypeOf v Is String Then ctl.Text = v Else CallByName(ctl, "Value", CallType.Let, v)
        For Each b As Binding In ctl.DataBindings
            ' WriteValue pushes the value into the bound row right away, with no focus change and
            ' no Validated event.
            b.WriteValue()
        Next
    End Sub

    ''' <summary>Fills a new card with what its checks ask for (surname, name Janez, status D, an account, arrival) and saves it.</summary>
    Private Shared Sub Izpolni_in_shrani(k As Vkadri, priimek As String)
        Vpisi(k.priimek, priimek)
        Vpisi(k.ime, "Janez")
        Vpisi(k.razmerje, "D")
        Vpisi(k.tek_racun, "SI56 0201 0001 2345 678")
        Vpisi(k.prihod, New Date(2020, 1, 1))
        ' PerformClick does nothing on a disabled button, so the save button is enabled by hand
        ' before it is clicked.
        k.Gumb_posodobi.Enabled = True
        k.Gumb_posodobi.PerformClick()
    End Sub

    Private Shared Function Odprt(Of T As Form)() As T
        ' The pending messages are processed first, so a form shown by the click just before is in
        ' OpenForms. The form opened last is returned, or Nothing when none is open.
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).LastOrDefault
    End Function

    ''' <summary>
    ''' Inserts an employee Novak Ana with status D, active, and the given code. The other arguments
    ''' are name-value pairs: a known column name replaces its default, any other is appended. For
    ''' example, ("003", "razmerje", "N", "aktiven", False) gives an inactive employee with status
    ''' N.
    ''' </summary>
    Private Shared Sub Zaposleni(oznaka As String, ParamArray stolpci() As Object)
        Dim cols As New List(Of String) From {"oznaka", "priimek", "ime", "razmerje", "aktiven"}
        Dim vals As New List(Of Object) From {oznaka, "Novak", "Ana", "D", True}
        ' The pairs are read two at a time, so an odd number of extra arguments runs past the end
        ' of the array.
        For i = 0 To stolpci.Length - 1 Step 2
            Dim k = cols.IndexOf(stolpci(i))
            ' In a single-line If, both statements after Else belong to the Else branch, so the
            ' column and its value are appended together.
            If k >= 0 Then vals(k) = stolpci(i + 1) Else cols.Add(stolpci(i)) : vals.Add(stolpci(i + 1))
        Next
        WNDATA.INSERTDR(WNDATA.ocnod, "sifzaposleni", cols.ToArray, vals.ToArray)
    End Sub

    Private Shared Function Seznam() As sifzaposleni
        Dim frm As New sifzaposleni
        ' The list is shown and the pending messages processed, so its load handlers have filled
        ' the grid before the test reads it.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub List_filters_by_status_and_code_range_finds_an_employee_and_shows_its_card()
        Zaposleni("001")
        Zaposleni("002", "razmerje", "P")
        Zaposleni("003", "razmerje", "N", "aktiven", False)
        Using frm = Seznam()
            ' Only two rows appear at first: employee 003, inactive with status N, stays hidden
            ' until CheckBoxN includes it.
            Assert.Equal(2, frm.TABELABindingSource.Count)
            frm.CheckBoxN.Checked = True
            ' Setting Checked does not raise Click, so the form's handler is called directly.
            Klic(frm, "CheckBoxD_Click", frm.CheckBoxN, EventArgs.Empty)
            Assert.Equal(3, frm.TABELABindingSource.Count)
            frm.Zap0.Text = "002"
            ' The same happens with Validated. With 002 as the lower code bound, 002 and 003
            ' remain.
            Klic(frm, "Zap0_Validated", frm.Zap0, EventArgs.Empty)
            Assert.Equal(2, frm.TABELABindingSource.Count)
            Assert.Equal("002", frm.DGtabela.Rows(0).Cells("dgcoloznaka").Value)
            frm.iscitext.Text = "003"
            ' The search moves the current row to 003 and does not filter the list.
            frm.ToolStripButtonIsci.PerformClick()
            Assert.Equal("003", frm.TABELABindingSource.Current("oznaka"))
            ' The card of the current employee below the list.
            frm.Chkpostavke.Checked = True
            Application.DoEvents()
            Assert.Equal("003", frm.PanelPostavke.Controls.OfType(Of Vkadri).Single.oznaka.Text)
            frm.ToolUvoz.PerformClick()
            Assert.NotNull(Odprt(Of VprenosSIF)())
        End Using
    End Sub

    <Fact>
    Public Sub A_new_employee_is_saved_from_the_card_after_its_checks()
        Using frm = Seznam()
            ' Novvnos opens a new Vkadri card as a separate form, found with Odprt.
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            Vpisi(k.oznaka, "010")
            Vpisi(k.priimek, "Kos")
            Vpisi(k.ime, "Janez")
            Vpisi(k.razmerje, "D")
            ' Without an account number the card refuses to save.
            k.Gumb_posodobi.Enabled = True
            k.Gumb_posodobi.PerformClick()
            ' The refusal is recognized by its message, which mentions TRK, and by no row with
            ' code 010.
            Assert.Contains(sporocila, Function(s) s.Contains("TRK"))
            Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='010'"))
            ' Nor does leaving the first tab save it: the card stays on that tab.
            k.TabControl1.SelectedIndex = 2
            Assert.Equal(0, k.TabControl1.SelectedIndex)
            Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='010'"))
            Vpisi(k.tek_racun, "SI56 0201 0001 2345 678")
            Vpisi(k.prihod, New Date(2020, 1, 1))
            k.Gumb_posodobi.Enabled = True
            k.Gumb_posodobi.PerformClick()
            ' With the account and the arrival date filled in, the same card saves.
            Assert.Equal("Kos", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='010'"))
            ' A fixed-term contract from 12.4.2013 without the 5-times contribution mark is pointed out.
            Assert.Contains(sporocila, Function(s) s.Contains("5 kratno"))
            ' Saved again, it is updated, and the list has nothing left to insert.
            Vpisi(k.priimek, "Kosec")
            ' The second save updates the row. The UNIQUE check after Using shows that no second
            ' insert of 010 was tried, not even when the list closed.
            k.Gumb_posodobi.Enabled = True
            k.Gumb_posodobi.PerformClick()
            frm.Close()
        End Using
        Assert.Equal("Kosec", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='010'"))
        Assert.DoesNotContain(sporocila, Function(s) s.Contains("UNIQUE"))
    End Sub

    <Fact>
    Public Sub Employees_are_imported_into_the_list_as_it_opens()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolUvoz.PerformClick()
            Dim v = Odprt(Of VprenosSIF)()
            ' Each line is code;surname[;name]. 001 already exists and is updated, while 020 and
            ' 021 are added.
            v.Vsebina.Text = "001;Horvat" & vbCrLf & "020;Kos;Jan" & vbCrLf & "021;Zupan;Eva"
            v.Prenesi.PerformClick()
            ' After the import the list stands on the last imported line.
            Assert.Equal("021", frm.TABELABindingSource.Current("oznaka"))
        End Using
        ' The import raised no message box.
        Assert.Empty(sporocila)
        Assert.Equal("Horvat", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='001'"))
        Assert.Equal("Kos Jan Zupan Eva", Vrednost(WNDATA.ocnod, "select priimek & ' ' & ime from sifzaposleni where oznaka='020'") & " " & Vrednost(WNDATA.ocnod, "select priimek & ' ' & ime from sifzaposleni where oznaka='021'"))
    End Sub

    <Fact>
    Public Sub Two_new_employees_beside_the_first_are_both_saved_and_the_first_stays()
        Zaposleni("001")
        Using frm = Seznam()
            For Each z In {"010", "011"}
                frm.ToolNovvnos.PerformClick()
                Dim k = Odprt(Of Vkadri)()
                Vpisi(k.oznaka, z)
                ' Each card gets its own code, and it is closed before the next Novvnos, so no
                ' card is carried over.
                Izpolni_in_shrani(k, "Kos" & z)
                k.Close()
            Next
        End Using
        Assert.Equal("Novak", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='001'"))
        Assert.Equal("Kos010", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='010'"))
        Assert.Equal("Kos011", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='011'"))
    End Sub

    <Fact>
    Public Sub Nov_while_the_new_card_is_open_keeps_that_card_its_number_left_or_not_and_saves_nothing_half()
        Zaposleni("2")
        Using frm = Seznam()
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            ' Typed, the box not left: the number is not in the row yet; then left, a free one and one in use.
            k.oznaka.Text = "4"
            ' Novvnos while the new card is open keeps that same card instead of opening another.
            frm.ToolNovvnos.PerformClick()
            Assert.Same(k, Application.OpenForms.OfType(Of Vkadri).Single)
            Assert.Equal("4", k.oznaka.Text)
            ' 14 is free and 2 is taken by the existing employee. Written into the row, neither
            ' makes Novvnos replace the card.
            For Each v In {"14", "2"}
                Vpisi(k.oznaka, v)
                frm.ToolNovvnos.PerformClick()
                Assert.Same(k, Application.OpenForms.OfType(Of Vkadri).Single)
            Next
            ' The list closes without the card being saved, so only employee 2 stays stored.
            frm.Close()
        End Using
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni"))
    End Sub

    <Fact>
    Public Sub A_new_card_whose_number_is_typed_survives_Vnos_F5_and_a_click_on_another_employee_and_is_saved_once_or_cancelled()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            ' Typed, the box not left: the number is not in the row yet.
            k.oznaka.Text = "6"
            ' Vnos and then F5 on the grid, called through its KeyDown handler, both leave the
            ' open new card in place.
            frm.ToolStripVnos.PerformClick()
            Klic(frm, "DGTabelaKeyDown", frm.DGtabela, New KeyEventArgs(Keys.F5))
            ' A click on the other employee (Mono gives the grid no GotFocus first).
            Klik(frm.DGtabela, 1, 0)
            Assert.Equal("001", frm.TABELABindingSource.Current("oznaka"))
            Assert.Same(k, Application.OpenForms.OfType(Of Vkadri).Single)
            Assert.Equal("6", k.oznaka.Text)
            ' The card still saves under the typed code 6.
            Izpolni_in_shrani(k, "Kos")
            ' Another new card left the same way, then Prekliči: its row goes, nothing is saved of it.
            frm.ToolNovvnos.PerformClick()
            k = Odprt(Of Vkadri)()
            ' As before, the code is only typed; then another row is clicked and the card is
            ' cancelled.
            k.oznaka.Text = "7"
            Klik(frm.DGtabela, 1, 0)
            k.Gumb_preklici.Enabled = True
            ' The button is enabled by hand so that PerformClick runs.
            k.Gumb_preklici.PerformClick()
            frm.Close()
        End Using
        Assert.Equal("Kos", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='6'"))
        ' Two rows remain: 001 and 6. Nothing of card 7 was stored.
        Assert.Equal(2, Stevilo("select count(*) from sifzaposleni"))
    End Sub

    <Fact>
    Public Sub A_new_card_with_a_number_in_use_gets_the_cards_message_on_a_click_on_the_list_and_is_saved_once_corrected()
        Zaposleni("1")
        Zaposleni("2", "priimek", "Kovač")
        Using frm = Seznam()
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            ' Kovač's number typed, the box not left, then a click on Kovač's row.
            k.oznaka.Text = "2"
            ' Clicking Kovač's row moves the list to that employee. The card's duplicate-code
            ' message appears, and the card stays open with code 2.
            Klik(frm.DGtabela, 1, 1)
            Assert.Equal("Kovač", frm.TABELABindingSource.Current("priimek"))
            Assert.Contains(sporocila, Function(s) s.StartsWith("Na vnešeni šifri že obstaja"))
            Assert.Same(k, Application.OpenForms.OfType(Of Vkadri).Single)
            Assert.Equal("2", k.oznaka.Text)
            ' The code is corrected to a free one and then the card is saved.
            Vpisi(k.oznaka, "7")
            Izpolni_in_shrani(k, "Kos")
            frm.Close()
        End Using
        Assert.Equal("Kovač", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='2'"))
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='7'"))
        ' Three rows: 1, Kovač's 2 and the new 7.
        Assert.Equal(3, Stevilo("select count(*) from sifzaposleni"))
    End Sub

    <Fact>
    Public Sub After_a_new_card_and_an_empty_one_Vnos_opens_the_employee_chosen()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            Vpisi(k.oznaka, "010")
            Izpolni_in_shrani(k, "Kos")
            k.Close()
            ' A second new card is opened and closed empty.
            frm.ToolNovvnos.PerformClick()
            ' The list is left on the employee just entered: Vnos opens its card.
            Odprt(Of Vkadri)().Close()
            ' Vnos opens the card of the current employee, which is still 010.
            frm.ToolStripVnos.PerformClick()
            Assert.Equal("010", Odprt(Of Vkadri)().oznaka.Text)
            ' Only 001 and 010 are in the grid, so the empty card left no row behind.
            Assert.Equal(2, frm.DGtabela.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub The_card_refuses_a_bad_EMSO()
        Zaposleni("001")
        Using k As New Vkadri("001")
            k.Show()
            ' Fourteen digits: Validating sets Cancel.
            k.emso.Text = "01019905000001"
            ' The event arguments are created here, so the test can read Cancel after the handler
            ' has run.
            Dim e As New System.ComponentModel.CancelEventArgs
            Klic(k, "emso_Validating", k.emso, e)
            Assert.True(e.Cancel)
            ' Thirteen digits with a wrong last digit: Validated shows the check-digit message.
            k.emso.Text = "0101990500000"
            Klic(k, "emso_Validated", k.emso, EventArgs.Empty)
            Assert.Contains(sporocila, Function(s) s.StartsWith("NAPAČNA KONTROLNA ŠTEVILKA"))
            sporocila.Clear()
            ' The same number with another last digit passes without a message.
            k.emso.Text = "0101990500003"
            Klic(k, "emso_Validated", k.emso, EventArgs.Empty)
            Assert.Empty(sporocila)
        End Using
    End Sub
    <Fact>
    Public Sub A_change_on_the_card_is_saved_logged_and_shown_in_the_history()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolStripVnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            Vpisi(k.priimek, "Horvat")
            Vpisi(k.tek_racun, "SI56 0201 0001 2345 678")
            Vpisi(k.prihod, New Date(2010, 1, 1))
            k.Gumb_posodobi.Enabled = True
            ' The account and the arrival date are filled in because the card checks for them on
            ' save, as the new-card test shows.
            k.Gumb_posodobi.PerformClick()
            Assert.Equal("Horvat", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='001'"))
            frm.ToolStripButtonZgodovina.PerformClick()
            ' Napolni returns the history table. Its first row holds the employee as before the
            ' change, with surname Novak.
            Dim z = Odprt(Of sifzgodovinaTAB)().Napolni
            Assert.Equal("Novak", z.Rows(0)("priimek"))
        End Using
    End Sub

    <Fact>
    Public Sub A_change_cancelled_on_the_card_keeps_the_saved_surname()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolStripVnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            ' A second change after a cancel is cancelled too.
            For Each priimek In {"Horvat", "Zupan"}
                Vpisi(k.priimek, priimek)
                k.Gumb_preklici.PerformClick()
            Next
            Assert.Equal("Novak", k.priimek.Text)
            ' Both the card and the list's current row keep the stored surname.
            Assert.Equal("Novak", frm.TABELABindingSource.Current("priimek"))
            k.Close()
        End Using
        Assert.Equal("Novak", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='001'"))
    End Sub

    <Fact>
    Public Sub A_card_shown_from_the_list_closes_and_the_list_stays()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolStripVnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            k.Close()
            ' Closing a card opened through Vnos disposes only the card.
            Assert.True(k.IsDisposed)
            Assert.False(frm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub The_card_below_the_list_writes_only_into_the_employee_shown()
        ' Employee 1 is given the account and the arrival date so that saving is allowed. Each
        ' employee has a different street and letoosnove, so a write into the wrong row would show
        ' up in the stored values.
        Zaposleni("1", "ulica", "Glavna 1", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2020, 1, 1), "letoosnove", 2020)
        Zaposleni("2", "priimek", "Kranjc", "ime", "Bor", "ulica", "Cesta 2", "letoosnove", 2019)
        Using frm = Seznam()
            frm.Chkpostavke.Checked = True
            ' The card first shows employee 2 and then employee 1, so it has been bound to both
            ' before the edit.
            For Each vrstica In {1, 0}
                frm.DGtabela.CurrentCell = frm.DGtabela.Rows(vrstica).Cells(0)
                Application.DoEvents()
            Next
            Dim k = frm.PanelPostavke.Controls.OfType(Of Vkadri).Single
            Vpisi(k.Ulica, "Trg 3")
            ' Only employee 1 gets Trg 3. Employee 2 keeps its name, street and letoosnove 2019.
            k.Gumb_posodobi.PerformClick()
            frm.Chkpostavke.Checked = False
            frm.Close()
        End Using
        Assert.Equal("Novak Ana Trg 3", Vrednost(WNDATA.ocnod, "select priimek & ' ' & ime & ' ' & ulica from sifzaposleni where oznaka='1'"))
        Assert.Equal("Kranjc Bor Cesta 2 2019", Vrednost(WNDATA.ocnod, "select priimek & ' ' & ime & ' ' & ulica & ' ' & letoosnove from sifzaposleni where oznaka='2'"))
    End Sub

    <Fact>
    Public Sub A_town_without_a_post_code_is_saved_and_the_card_closes()
        Zaposleni("001", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        Using frm = Seznam()
            frm.ToolStripVnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            ' The town is filled in without a post code.
            Vpisi(k.kraj, "Ljubljana")
            k.Gumb_posodobi.PerformClick()
            k.Close()
            Assert.True(k.IsDisposed)
        End Using
        Assert.Equal("Ljubljana", Vrednost(WNDATA.ocnod, "select kraj from sifzaposleni where oznaka='001'"))
    End Sub

    <Fact>
    Public Sub Both_imported_lines_are_saved_after_a_card_was_shown()
        Zaposleni("001")
        Using frm = Seznam()
            frm.ToolStripVnos.PerformClick()
            ' A card is opened and closed before the import, to check that this leaves the import
            ' intact.
            Odprt(Of Vkadri)().Close()
            frm.ToolUvoz.PerformClick()
            Dim v = Odprt(Of VprenosSIF)()
            v.Vsebina.Text = "020;Kos" & vbCrLf & "021;Zupan"
            v.Prenesi.PerformClick()
        End Using
        Assert.Empty(sporocila)
        ' Both imported lines are stored and no message was raised.
        Assert.Equal(2, Stevilo("select count(*) from sifzaposleni where oznaka in ('020','021')"))
    End Sub

    <Fact>
    Public Sub Total_leave_the_card_computes_reaches_the_record()
        ' The yearly leave of 20 is stored on the employee.
        Zaposleni("001", "letnidopust", 20, "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        Using k As New Vkadri("001")
            k.Show()
            Application.DoEvents()
            ' The leave is on the second tab.
            k.TabControl1.SelectedIndex = 1
            Application.DoEvents()
            ' Last year's leave of 5 is written through the binding; its Validated handler then
            ' sets dopust in the card's row to 20 + 5 = 25.
            Vpisi(k.lanskidopust, 5D)
            Klic(k, "lanskidopust_Validated", k.lanskidopust, EventArgs.Empty)
            Assert.Equal(25D, CDec(k.rs("dopust")))
        End Using
    End Sub

    <Fact>
    Public Sub The_card_keeps_workplaces_funding_shares_and_opens_the_code_lists()
        Zaposleni("001", "dm", "DM1", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        Using k As New Vkadri("001")
            k.Show()
            ' Tab index 4 holds the workplaces.
            k.TabControl1.SelectedIndex = 4
            Application.DoEvents()
            ' A new workplace starts with the employee's own and the share left to 100.
            Assert.Equal("DM1", k.DMdelmesto.Text)
            Assert.Equal(100D, k.dmdelez.Value)
            ' The save button is enabled by hand so that PerformClick runs.
            k.DMGumbShrani.Enabled = True
            k.DMGumbShrani.PerformClick()
            Assert.Equal(1, Stevilo("select count(*) from deldelmesto where delavec='001' and delmesto='DM1' and delez=100"))
            ' Dodaj: a second workplace goes beside the first.
            k.BindingNavigatorAddNewItem.PerformClick()
            Vpisi(k.DMdelmesto, "DM2")
            k.DMGumbShrani.PerformClick()
            Assert.Equal({"DM1", "DM2"}, WNDATA.getdt(WNDATA.ocnod, "select delmesto from deldelmesto order by delmesto").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            ' A change cancelled leaves the saved workplace.
            Vpisi(k.DMdelmesto, "DM9")
            k.DMGumbPreklici.PerformClick()
            k.DMGumbShrani.Enabled = True
            k.DMGumbShrani.PerformClick()
            Assert.Equal({"DM1", "DM2"}, WNDATA.getdt(WNDATA.ocnod, "select delmesto from deldelmesto order by delmesto").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            k.FP1.Value = 60
            k.FP2.Value = 40
            ' Setting Value alone does not raise Validated. The handler is called directly and
            ' writes f01 = 60 into financerji.
            Klic(k, "FP1_Validated", k.FP1, EventArgs.Empty)
            Assert.Equal(60D, CDec(Vrednost(WNDATA.ocnod, "select f01 from financerji where oznaka='001'")))
            Assert.True(k.fINTEST)
            ' Each lookup button handler is called with no sender. The loop below checks that each
            ' one opened its code list form.
            For Each g In {"Buttoniscipart_Click", "Buttonisciobcine_Click", "Buttoniscidrzave_Click", "Buttoniscidavcne_Click", "Buttoniscistrm_Click", "ButtonRazredi_Click", "ButtonisciPoste_Click", "Buttonrel_Click"}
                Klic(k, g, Nothing, EventArgs.Empty)
            Next
            Application.DoEvents()
            For Each t In {GetType(sifpartner), GetType(sifobcine), GetType(sifdrzave), GetType(sifdavcne), GetType(Sifstrm), GetType(sifrazredi), GetType(sifposta), GetType(sifrelacije)}
                Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.GetType Is t)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub A_workplace_change_cancelled_shows_the_saved_share()
        Zaposleni("001", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        WNDATA.INSERTDR(WNDATA.ocnod, "deldelmesto", {"delavec", "delmesto", "delez"}, {"001", "DM02", 40})
        Using k As New Vkadri("001")
            k.Show()
            k.TabControl1.SelectedIndex = 4
            Application.DoEvents()
            ' The second change goes into the row with no edit begun (Mono), and the box is shown again.
            For Each delez In {30D, 35D}
                Vpisi(k.dmdelez, delez)
                k.DMGumbPreklici.PerformClick()
                Assert.Equal("40,00", k.dmdelez.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Workplace_values_typed_after_refused_mistakes_and_Preklici_are_saved()
        Zaposleni("001", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        WNDATA.INSERTDR(WNDATA.ocnod, "deldelmesto", {"delavec", "delmesto", "delez"}, {"001", "DM02", 40})
        Using k As New Vkadri("001")
            k.Show()
            k.TabControl1.SelectedIndex = 4
            Application.DoEvents()
            ' Focuses the box, types into it and moves on as Tab does, through SelectNextControl,
            ' then pumps messages so the Validating and Validated handlers run.
            Dim tab = Sub(c As Control, t As String)
                          c.Focus()
                          c.Text = t
                          k.SelectNextControl(k.ActiveControl, True, True, True, True)
                          Application.DoEvents()
                      End Sub
            ' A mistake refused on Tab into the next box (a lookup box, a date box) left Mono's focus there pointing
            ' back; after Prekliči the next Tab into that box ended the program.
            tab(k.dmdelez, "3x")
            k.dmdelez.Text = "30"
            tab(k.dmdatzac, "45.13.2020")
            k.dmdatzac.Text = "1.2.2020"
            k.DMGumbPreklici.Focus()
            ' Prekliči is pressed after the refused entries, before the new values are typed.
            k.DMGumbPreklici.PerformClick()
            tab(k.dmdelez, "35")
            tab(k.dmdatzac, "1.3.2020")
            ' The card is still open after tabbing into the boxes again.
            Assert.True(k.Visible)
            k.DMGumbShrani.PerformClick()
            ' The saved row has the share 35 and the start date 1.3.2020 typed after the cancel.
            Assert.Equal("35|2020-03-01", CStr(Vrednost(WNDATA.ocnod, "select delez & '|' & left(datzac, 10) from deldelmesto")))
        End Using
    End Sub

    <Fact>
    Public Sub An_unknown_workplace_code_is_refused_and_the_box_keeps_its_size()
        Zaposleni("001", "tek_racun", "SI56 0201 0001 2345 678", "prihod", New Date(2010, 1, 1))
        ' DM1 is a known workplace in prodm, so the codes typed below are the only unknown ones.
        WNDATA.INSERTDR(WNDATA.ocnwis, "prodm", {"dm", "opis"}, {"DM1", "Računovodja"})
        WNDATA.INSERTDR(WNDATA.ocnod, "deldelmesto", {"delavec", "delmesto", "delez"}, {"001", "DM1", 100})
        Using k As New Vkadri("001")
            k.Show()
            k.TabControl1.SelectedIndex = 4
            Application.DoEvents()
            Dim sirina = k.DMdelmesto.Width
            ' Two unknown codes in a row: each one shows the label message, and the box width
            ' stays the same as before the first.
            For Each sifra In {"XX9", "YY8"}
                k.DMdelmesto.Focus()
                k.DMdelmesto.Text = sifra
                k.SelectNextControl(k.ActiveControl, True, True, True, True)
                Application.DoEvents()
                Assert.Equal("Šifra ne obstaja!", k.DMdelmesto.lbltext)
            Next
            Assert.Equal(sirina, k.DMdelmesto.Width)
        End Using
    End Sub

    <Fact>
    Public Sub Allowances_deductions_and_dependants_are_those_of_the_chosen_employee()
        Zaposleni("001")
        Zaposleni("002")
        ' Each employee gets one row of allowances, deductions and dependants, so a list that does
        ' not filter by the chosen employee shows two rows.
        For Each z In {"001", "002"}
            WNDATA.INSERTDR(WNDATA.ocnod, "delproc", {"delavec", "vp"}, {z, "D10"})
            WNDATA.INSERTDR(WNDATA.ocnod, "odtegdel", {"delavec", "sifra"}, {z, "O1"})
            WNDATA.INSERTDR(WNDATA.ocnod, "vzdrzevani", {"delavec", "ime"}, {z, "Ana"})
        Next
        ' Each list shows the employee's one row; a row added there is his.
        Dim dodaj = Sub(f As sifTabela, stolpec As String, vrednost As String)
                        ' The list shows one row, the chosen employee's. A row added there gets
                        ' its value set, and the form is closed.
                        Assert.Equal(1, f.TABELABindingSource.Count)
                        f.AddNewItem.PerformClick()
                        f.TABELABindingSource.Current(stolpec) = vrednost
                        f.Close()
                    End Sub
        Using frm = Seznam()
            ' Find returns the row index of 001, and the position moves there, so the lists open
            ' for that employee.
            frm.TABELABindingSource.Position = frm.TABELABindingSource.Find("oznaka", "001")
            frm.ButtonStimulacije.PerformClick()
            dodaj(Odprt(Of sifdelproc)(), "vp", "D20")
            frm.Gumbodtegdel.PerformClick()
            dodaj(Odprt(Of sifodtegdel)(), "sifra", "O2")
            ' The dependants form is shown modally. The action is queued for the timer, which runs
            ' it once the form is visible.
            dialogi.Enqueue(New KeyValuePair(Of String, Action(Of Form))("sifvzdrzevani", Sub(f) dodaj(f, "ime", "Jan")))
            frm.Buttonvzdrzevani.PerformClick()
        End Using
        ' Each added row was stored with delavec 001.
        Assert.Equal(1, Stevilo("select count(*) from delproc where delavec='001' and vp='D20'"))
        Assert.Equal(1, Stevilo("select count(*) from odtegdel where delavec='001' and sifra='O2'"))
        Assert.Equal(1, Stevilo("select count(*) from vzdrzevani where delavec='001' and ime='Jan'"))
    End Sub

    <Fact>
    Public Sub Registration_periods_refuse_an_overlapping_period()
        Zaposleni("001")
        ' The stored registration period runs from 1.1.2024 to 30.6.2024.
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"id", "delavec", "prijava", "odjava"}, {5, "001", New Date(2024, 1, 1), New Date(2024, 6, 30)})
        Using p As New sifprijave("001")
            p.Show()
            p.DGtabela.BS.AddNew()
            p.DGtabela.BS.Position = p.DGtabela.BS.Count - 1
            ' A new period starting on 1.3.2024 falls inside the stored one.
            p.DGtabela.BS.Current("prijava") = New Date(2024, 3, 1)
            Dim e As New DataGridViewCellCancelEventArgs(0, p.DGtabela.BS.Position)
            ' The row validation handler is called directly with the event arguments, so the test
            ' can read Cancel.
            Klic(p, "DGtabela_DGROWValidating", p.DGtabela, e)
            Assert.True(e.Cancel)
            Assert.Contains("Obdobje je že zajeto!", sporocila)
        End Using
    End Sub

    <Fact>
    Public Sub Registration_periods_left_by_a_click_on_another_row_get_the_employee_and_the_overlap_check()
        Zaposleni("001")
        ' The stored registration period runs from 1.1.2026 to 31.3.2026.
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"delavec", "prijava", "odjava"}, {"001", New Date(2026, 1, 1), New Date(2026, 3, 31)})
        Using p As New sifprijave("001")
            p.Show()
            Application.DoEvents()
            p.DGtabela.Focus()
            ' 1.5.2026 lies outside the stored period and is saved when the current cell moves to
            ' row 0. 15.2.2026 lies inside it and is refused.
            For Each d In {"2026-05-01", "2026-02-15"}
                p.AddNewItem.PerformClick()
                CodeListsTests.Vpisi(p.DGtabela, "prijava", d)
                CodeListsTests.Vpisi(p.DGtabela, "odjava", d)
                p.DGtabela.CurrentCell = p.DGtabela(p.DGtabela.Columns("dgcolprijava").Index, 0)
            Next
            ' The saved period got employee 001 without the test typing it.
            Assert.Equal(1, Stevilo("select count(*) from prijave where delavec='001' and prijava=#05/01/2026#"))
            Assert.Contains("Obdobje je že zajeto!", sporocila)
            ' The stored period and the 1.5.2026 one; the overlapping row was not added.
            Assert.Equal(2, Stevilo("select count(*) from prijave"))
        End Using
    End Sub

    <Fact>
    Public Sub Letters_are_made_for_the_listed_employees()
        Zaposleni("001", "ulica", "Glavna 1")
        ' The inactive employee is not listed, so only one letter row appears.
        Zaposleni("002", "razmerje", "N", "aktiven", False)
        Using frm = Seznam()
            frm.ToolStripButtonkuverta.PerformClick()
            Dim d = Odprt(Of sifDopisi)()
            Assert.Equal(1, d.DGtabela.Rows.Count)
            ' [Naziv] becomes surname and name, and [Ulica] the street. Each letter ends with a
            ' form feed.
            d.Predloga.Text = "Spoštovani [Naziv], [Ulica]"
            d.ButtonPripravi.PerformClick()
            Assert.Equal("Spoštovani Novak Ana, Glavna 1" & vbFormFeed, File.ReadAllText(d.Datoteka))
            ' The test deletes the file it wrote.
            File.Delete(d.Datoteka)
        End Using
    End Sub

    <Fact>
    Public Sub Change_of_code_leaves_the_list_on_the_employee()
        Zaposleni("001")
        Zaposleni("002")
        ' The action for the code-change dialog is queued before the list opens. When the timer
        ' finds that dialog modal and visible, it types 009 and confirms.
        dialogi.Enqueue(New KeyValuePair(Of String, Action(Of Form))("FrmSpremembaOznake", Sub(f)
                                                                                              CType(f, FrmSpremembaOznake).OznakaNova.Text = "009"
                                                                                              CType(f, FrmSpremembaOznake).Button1.PerformClick()
                                                                                          End Sub))
        Using frm = Seznam()
            frm.TABELABindingSource.Position = frm.TABELABindingSource.Find("oznaka", "001")
            frm.ToolStripButtonSprmeniSifro.PerformClick()
            ' After the rename the list stays on the same employee, now coded 009.
            Assert.Equal("009", frm.TABELABindingSource.Current("oznaka"))
            ' Mono leaves every window disabled when a dialog is disposed inside its ShowDialog.
            Assert.True(frm.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Leavers_are_marked_inactive_and_only_employees_without_entries_are_deleted()
        ' Only 001 has a departure date, so marking leavers sets its status to N and drops it from
        ' the list.
        Zaposleni("001", "odhod", New Date(2024, 5, 31))
        Zaposleni("002")
        Zaposleni("003")
        ' 002 has an entry in prometvp, so its delete is refused. 003 has none and is deleted.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "vp"}, {"002", "R01"})
        Using frm = Seznam()
            frm.ToolStripButtonOznaciNeaktivne.PerformClick()
            Assert.Equal("N", Vrednost(WNDATA.ocnod, "select razmerje from sifzaposleni where oznaka='001'"))
            Assert.Equal(2, frm.TABELABindingSource.Count)
            frm.TABELABindingSource.Position = frm.TABELABindingSource.Find("oznaka", "002")
            frm.DeleteItem.PerformClick()
            frm.TABELABindingSource.Position = frm.TABELABindingSource.Find("oznaka", "003")
            frm.DeleteItem.PerformClick()
        End Using
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='002'"))
        Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='003'"))
        ' Exactly one Delete is logged, the one for 003.
        Assert.Equal(1, CInt(Vrednost(WNDATA.ocnODlog, "select count(*) from dblog where tabela='sifzaposleni' and dogodek='Delete'")))
    End Sub

    <Fact>
    Public Sub A_leaver_leaves_the_grid_when_inactive_employees_are_switched_off()
        Zaposleni("001")
        Zaposleni("002", "priimek", "Kos", "odhod", New Date(2024, 5, 31))
        Zaposleni("003", "priimek", "Zupan")
        Using frm = Seznam()
            ' Inactive employees are shown as well, so all three rows are listed.
            frm.CheckBoxN.Checked = True
            Klic(frm, "CheckBoxD_Click", frm.CheckBoxN, EventArgs.Empty)
            ' Sorted by name, on the last row.
            frm.DGtabela.Sort(frm.DGtabela.Columns("dgcolpriimek"), System.ComponentModel.ListSortDirection.Ascending)
            frm.DGtabela.CurrentCell = frm.DGtabela.Rows(2).Cells(0)
            frm.ToolStripButtonOznaciNeaktivne.PerformClick()
            frm.CheckBoxN.Checked = False
            Klic(frm, "CheckBoxD_Click", frm.CheckBoxN, EventArgs.Empty)
            Application.DoEvents()
            ' The codes are sorted again, so the comparison does not depend on the grid's order.
            Assert.Equal({"001", "003"}, frm.DGtabela.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("dgcoloznaka").Value)).OrderBy(Function(o) o))
        End Using
        ' The last message reports that one employee was newly marked inactive.
        Assert.Equal("Število novo označenih neaktivnih: 1", sporocila.Last)
    End Sub

    <Fact>
    Public Sub With_the_card_on_a_filter_that_leaves_no_row_then_Odstrani_filter_shows_both_employees()
        Zaposleni("001")
        Zaposleni("002", "priimek", "Kranjc")
        Using frm = Seznam()
            ' The card is shown below the list before the filter "xyz" leaves no row.
            frm.Chkpostavke.Checked = True
            frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells("dgcolpriimek")
            frm.filtertext.Text = "xyz"
            frm.FilterToolStripMenuItem.PerformClick()
            frm.OdstraniFilterToolStripMenuItem.PerformClick()
            Assert.Equal(2, frm.DGtabela.Rows.Count)
            ' After the filter is removed, both employees are listed and the card shows 001.
            Assert.Equal("001", frm.PanelPostavke.Controls.OfType(Of Vkadri).Single.oznaka.Text)
        End Using
    End Sub

    <Fact>
    Public Sub The_list_and_the_evidence_list_are_printed_with_the_lists_filter()
        Zaposleni("001")
        Zaposleni("002", "priimek", "Zupan")
        For Each z In {"001", "002"}
            ' Both employees get an evidence entry, so each report has a row to print for either
            ' one.
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "datumo", "vp", "ur", "status"}, {z, New Date(2024, 1, 31), "R01", 8, "O"})
        Next
        Using frm = Seznam()
            ' The lower code bound is only typed, without Validated. Both reports still contain
            ' only Zupan (002).
            frm.Zap0.Text = "002"
            frm.ToolStripButtonizpis.PerformClick()
            frm.ToolStripButtonizpis2.PerformClick()
            Application.DoEvents()
            ' A tick is run by hand, so the report forms are collected before they are checked.
            ura_Tick(Nothing, Nothing)
            frm.ToolStripButtonTiskaj.PerformClick()
            Assert.Same(frm.DGtabela, Odprt(Of Frmtisk)().PRINTGRID)
        End Using
        ' The employee list report comes first, then the evidence report.
        Assert.Equal({"POR_zaposleni", "POR_evidencazap"}, izpisi.Select(Function(r) r.Imeizpisa))
        For Each r In izpisi
            Assert.Equal({"Zupan"}, r.Podatki.Cast(Of DataRowView).Select(Function(v) CStr(v("priimek"))))
        Next
    End Sub

    <Fact>
    Public Sub Employees_come_over_from_the_linked_company_with_deductions_and_dependants()
        ' A copy of the database serves as the linked company's database.
        File.Copy(Path.Combine(dir, "OD.MDB"), Path.Combine(dir, "ODP.MDB"))
        Dim cnp As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "ODP.MDB")
        ' The rows for the linked company are written through this connection.
        Dim ocnp = OleDb.Nov("OleDbConnection", cnp)
        WNDATA.INSERTDR(ocnp, "sifzaposleni", {"oznaka", "priimek", "ime", "razmerje", "prihod"}, {"050", "Zupan", "Eva", "D", New Date(2015, 3, 1)})
        WNDATA.INSERTDR(ocnp, "odtegdel", {"delavec", "sifra", "aktiven"}, {"050", "O1", "D"})
        WNDATA.INSERTDR(ocnp, "vzdrzevani", {"delavec", "ime"}, {"050", "Tim"})
        ' Their keys in the linked company are taken here.
        WNDATA.INSERTDR(WNDATA.ocnod, "odtegdel", {"delavec", "sifra"}, {"001", "O1"})
        WNDATA.INSERTDR(WNDATA.ocnod, "vzdrzevani", {"delavec", "ime"}, {"001", "Ana"})
        INIAccess.INIF = Path.Combine(dir, "OD.INI")
        OD.M_Se = "FIRMA1"
        ' The current company FIRMA1 has the key odp in its section of OD.INI, which holds the
        ' connection string of the linked company.
        INIAccess.INIWrite(INIAccess.INIF, "FIRMA1", "odp", cnp)
        ' The transfer dialog gets the entry date 1.1.2025 and is confirmed by the timer.
        dialogi.Enqueue(New KeyValuePair(Of String, Action(Of Form))("VprenosPovezani", Sub(f)
                                                                                           Dim v As VprenosPovezani = f
                                                                                           v.Vstop.Value = New Date(2025, 1, 1)
                                                                                           v.Button1.PerformClick()
                                                                                       End Sub))
        Using frm = Seznam()
            frm.ToolStripButtonPovezani.PerformClick()
            ' The list is enabled again after the modal dialog.
            Assert.True(frm.Enabled)
            Assert.Equal(1, frm.TABELABindingSource.Find("oznaka", "050") + 1 - frm.TABELABindingSource.Find("oznaka", "050"))
        End Using
        ' From the arrival date 1.3.2015 to the entry date 1.1.2025 are 9 whole years, the value
        ' expected here.
        Assert.Equal(9, CInt(Vrednost(WNDATA.ocnod, "select ddizven_podjetja_let from sifzaposleni where oznaka='050'")))
        ' Employee 050's deduction and dependant are copied once.
        Assert.Equal(1, Stevilo("select count(*) from odtegdel where delavec='050'"))
        Assert.Equal(1, Stevilo("select count(*) from vzdrzevani where delavec='050'"))
    End Sub

    <Fact>
    Public Sub Cost_centre_rows_added_one_after_the_other_go_beside_the_first_with_100_percent()
        ' Employee 001 already has S1 with 60 %.
        WNDATA.INSERTDR(WNDATA.ocnod, "strmdel", {"delavec", "strm", "procent"}, {"001", "S1", 60})
        Using frm As New sifdelstrm(New Date(2024, 1, 31))
            frm.Show()
            For Each z In {"002", "003"}
                ' Each Dodaj saves the row before it. The unnumbered Dodaj after the loop saves
                ' the row for 003.
                frm.AddNewItem.PerformClick()
                frm.DGtabela.CurrentRow.Cells("dgcoldelavec").Value = z
                frm.DGtabela.CurrentRow.Cells("dgcolstrm").Value = "S2"
            Next
            ' Dodaj saves the row before it.
            frm.AddNewItem.PerformClick()
        End Using
        ' Both new rows were stored with procent 100, although no share was typed, and 001's 60
        ' stays.
        Assert.Equal({"001S160", "002S2100", "003S2100"}, WNDATA.getdt(WNDATA.ocnod, "select delavec & strm & procent from strmdel order by delavec").Rows.Cast(Of DataRow).Select(Function(r) vbmir.Fnc(r(0))))
    End Sub

    <Fact>
    Public Sub A_cost_centre_row_typed_is_saved_on_closing()
        WNDATA.INSERTDR(WNDATA.ocnod, "strmdel", {"delavec", "strm", "procent"}, {"001", "S1", 100})
        ' The form is not in a Using block, because Close is the step being tested.
        Dim frm As New sifdelstrm(New Date(2024, 1, 31))
        frm.Show()
        frm.DGtabela.Focus() ' clicked into the grid, as the typing needs
        frm.AddNewItem.PerformClick()
        frm.DGtabela.CurrentRow.Cells("dgcoldelavec").Value = "002"
        frm.DGtabela.CurrentRow.Cells("dgcolstrm").Value = "S2"
        ' The share is still being typed when the window is closed.
        frm.DGtabela.CurrentCell = frm.DGtabela.CurrentRow.Cells("dgcolprocent")
        ' The cell is in edit mode with 40 typed when the window closes; closing commits the edit
        ' and saves it.
        frm.DGtabela.BeginEdit(True)
        frm.DGtabela.EditingControl.Text = "40"
        frm.Close()
        Assert.Empty(sporocila)
        ' The typed share 40 reaches the stored row.
        Assert.Equal({"001S1100", "002S240"}, WNDATA.getdt(WNDATA.ocnod, "select delavec & strm & procent from strmdel order by delavec").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub A_cost_centre_row_without_its_employee_is_refused_and_not_saved()
        Using frm As New sifdelstrm(New Date(2024, 1, 31))
            frm.Show()
            frm.DGtabela.Focus()
            frm.AddNewItem.PerformClick()
            ' Only the cost centre is filled in.
            frm.DGtabela.CurrentRow.Cells("dgcolstrm").Value = "S2"
            ' Leaving the grid runs the row check, which refuses the empty employee code.
            frm.DGzap.Focus() ' the grid is left
            Application.DoEvents()
            Assert.Contains("Šifra zaposlenega ne sme biti prazna!", sporocila)
        End Using
        ' Nothing of the refused row was stored.
        Assert.Equal(0, Stevilo("select count(*) from strmdel"))
    End Sub

    <Fact>
    Public Sub A_cost_centre_row_saved_and_changed_again_is_updated()
        Using frm As New sifdelstrm(New Date(2024, 1, 31))
            frm.Show()
            frm.DGtabela.Focus()
            frm.AddNewItem.PerformClick()
            frm.DGtabela.CurrentRow.Cells("dgcoldelavec").Value = "002"
            frm.DGtabela.CurrentRow.Cells("dgcolstrm").Value = "S2"
            ' Leaving the grid saves the new row.
            frm.DGzap.Focus()
            frm.DGtabela.Focus()
            ' Changing the share of the saved row and leaving again updates that row.
            frm.DGtabela.CurrentRow.Cells("dgcolprocent").Value = 40
            frm.DGzap.Focus()
        End Using
        Assert.Empty(sporocila)
        ' The change to 40 is stored in 002's row, with no message raised.
        Assert.Equal(40, Stevilo("select procent from strmdel where delavec='002'"))
    End Sub

    <Fact>
    Public Sub The_periods_entries_are_split_by_the_cost_centre_shares()
        Zaposleni("001")
        Zaposleni("002")
        ' S1 has a name in nalogi, so the grid shows Uprava beside it.
        WNDATA.INSERTDR(WNDATA.ocnwis, "nalogi", {"nalog", "opis"}, {"S1", "Uprava"})
        WNDATA.INSERTDR(WNDATA.ocnod, "strmdel", {"delavec", "strm", "procent"}, {"001", "S1", 60})
        WNDATA.INSERTDR(WNDATA.ocnod, "strmdel", {"delavec", "strm", "procent"}, {"001", "S2", 40})
        Dim mesec As New Date(2024, 1, 31)
        ' 001 is split S1 60 % and S2 40 %: 60 % of 1000.01 is 600.006 and 40 % is 400.004. The
        ' expected 600.01 and 400 add up to 1000.01.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "datumo", "vp", "vrednost", "nalog", "status"}, {"001", mesec, "R01", 1000.01D, "S9", "O"})
        ' 002 has no cost centre shares, so its entry stays on S9.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "datumo", "vp", "vrednost", "nalog", "status"}, {"002", mesec, "R01", 500D, "S9", "O"})
        ' With CheckDelitevPlacil on, prometp is split as well: 40 % of 100 gives the 40 on S2.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometp", {"delavec", "datumo", "sifra", "vrednost"}, {"001", mesec, "01", 100D})
        Using frm As New sifdelstrm(mesec)
            frm.Show()
            Assert.Equal("S1", frm.DGtabela.Rows(0).Cells("dgcolstrm").Value)
            Assert.Equal("Uprava", frm.DGtabela.Rows(0).Cells("dgcolnazivstrm").Value)
            frm.CheckDelitevPlacil.Checked = True
            frm.Buttonpripravi.PerformClick()
            ' A second run still leaves three rows in strmprometvp, so earlier results are not
            ' added twice.
            frm.Buttonpripravi.PerformClick()
        End Using
        Assert.Equal(600.01D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from strmprometvp where delavec='001' and nalog='S1'")))
        Assert.Equal(400D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from strmprometvp where delavec='001' and nalog='S2'")))
        Assert.Equal(500D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from strmprometvp where delavec='002' and nalog='S9'")))
        Assert.Equal(40D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from strmprometp where nalog='S2'")))
        Assert.Equal(3, Stevilo("select count(*) from strmprometvp"))
    End Sub

    <Fact>
    Public Sub With_editing_on_a_click_and_Down_on_the_last_employee_keep_one_row_per_employee()
        Zaposleni("001")
        Using frm = Seznam()
            ' Editing is switched on through Pisigumb and Citajgumb before the grid is clicked.
            frm.Pisigumb.PerformClick()
            frm.Citajgumb.PerformClick()
            Klik(frm.DGtabela, 1, 0)
            ' Down on the only, and last, row and the click after it leave one row in the grid and
            ' one in the database.
            Tipka(frm.DGtabela, Keys.Down)
            Klik(frm.DGtabela, 1, 0)
            Assert.Equal(1, frm.DGtabela.Rows.Count)
        End Using
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni"))
    End Sub
End Class
