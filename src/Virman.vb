' Edits one payment-order row of the virmani table and saves it through a data adapter, either as
' a new row or as the caller's current row. Each constructor sets rs before Load runs. Load then
' binds every control to rs and attaches the TextChanged handlers. The first edit enables
' GumbPosodobi and detaches those handlers, and the button's Enabled state then acts as the
' unsaved-changes flag. Saving, cancelling and closing all read that flag. Validating either
' partner code looks the partner up and copies its name, address and account into one group of
' fields.
Imports CYTELIO.WNDATA
Imports CYTELIO.vbmir
Public Class Virman
    ''' <summary>
    ''' The row view that every control is bound to. Both constructors set it before
    ''' InitializeComponent, so bindKatalog and the Load handler can rely on it.
    ''' </summary>
    Public rs As DataRowView
    ''' <summary>
    ''' Set at load when dob1 is blank. It decides whether cancel and close drop the row with
    ''' CancelEdit, and it is cleared after a save.
    ''' </summary>
    Dim novi As Boolean = False
    ''' <summary>
    ''' Declared as Object, so the Update call in sqlupdate is late-bound and the supplied adapter
    ''' must offer Update taking a DataSet.
    ''' </summary>
    Dim RSDA As Object = Nothing
    Dim RSDS As DataSet = Nothing
    Dim RSBS As New BindingSource
    Dim Frmsifpart As sifpartner = Nothing


    ''' <summary>
    ''' Loads the schema of virmani into a private DataSet and appends a row through the
    ''' BindingSource, so rs starts as a pending new row.
    ''' </summary>
    Public Sub New(ByVal Pident As String)
        ' da se skopira struktura
        RSDS = getdsSchema(ocngk, "select * from virmani", RSDA, True)
        RSBS.DataSource = RSDS.Tables(0)
        rs = RSBS.AddNew()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shares the caller's DataSet, adapter and BindingSource. rs is whichever row is current at
    ''' construction, so the edits land in the caller's table.
    ''' </summary>
    Public Sub New(ByVal ds As DataSet, ByVal da As Object, ByVal bs As BindingSource)

        RSDA = da
        RSDS = ds
        RSBS = bs
        rs = bs.Current

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Binding runs before the change handlers are attached, so text the binding or bindKatalog
        ' writes into the controls does not enable the save button.
        bindKatalog()
        GumbPosodobi.Enabled = False
        setChangeEvents(True)
        ' The row counts as new when the value Fnc returns for dob1 sorts at or below a space, for
        ' example an empty string.
        If Fnc(rs("dob1")) <= " " Then
            novi = True
        Else
            novi = False
        End If

        ' Dodajo se obravnave dogodkov tipkovnice za enter
        AddHandler ime1.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ime2.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ime3.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ZR.KeyDown, AddressOf vbmir.Enter_KeyDown

        AddHandler Zrdob.KeyDown, AddressOf vbmir.Enter_KeyDown

        AddHandler Dob1.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Dob2.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Dob3.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Model1.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Modcifra1.KeyDown, AddressOf vbmir.Enter_KeyDown

        AddHandler model2.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Modcifra2.KeyDown, AddressOf vbmir.Enter_KeyDown

        AddHandler sif1.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler sif2.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler sif3.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Namen1.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler KodaNamena.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler BIC.KeyDown, AddressOf vbmir.Enter_KeyDown
        Idepa.Lnaziv = Dob1


    End Sub


    Sub sqlupdate()
        Try
            ' Sends every pending change in the whole DataSet, including other rows when it is
            ' shared via the second constructor. An error is only shown in a message box, and
            ' POSODOBI_ZAPIS then carries on as if the save succeeded.
            RSDA.Update(RSDS)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Virman_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' če je nov enrty dela novo da se razveljavi
        If GumbPosodobi.Enabled = True Then
            MsgBox("Spremembe še niso shranjene!POSODOBI as PREKLIČI", MsgBoxStyle.Information, "Opozorilo")
            e.Cancel = True
            Exit Sub
        End If

        ' Cancels the pending edit of a row treated as new, so a half-filled new row is not kept.
        If novi Then
            rs.CancelEdit()
        End If
        ' pri rs gre samo za spremembe v obstoječem datarowview
        e.Cancel = False

    End Sub
    ''' <summary>
    ''' Also called again on cancel to refresh the controls after RejectChanges. Every write to rs
    ''' here happens while the change handlers are detached.
    ''' </summary>
    Sub bindKatalog()
        WNDATA.Bind(ime1, rs, "ime1")
        WNDATA.Bind(ime2, rs, "ime2")
        WNDATA.Bind(ime3, rs, "ime3")
        WNDATA.Bind(ZR, rs, "ZR")
        WNDATA.Bind(Model1, rs, "Model1")
        WNDATA.Bind(Modcifra1, rs, "modcifra1")
        WNDATA.Bind(Saldo, rs, "saldo")
        WNDATA.Bind(sif1, rs, "sif1")
        WNDATA.Bind(sif2, rs, "sif2")
        WNDATA.Bind(sif3, rs, "sif3")
        WNDATA.Bind(Namen1, rs, "namen1")
        WNDATA.Bind(Dob1, rs, "dob1")
        WNDATA.Bind(Dob2, rs, "dob2")
        WNDATA.Bind(Dob3, rs, "dob3")
        WNDATA.Bind(Idepa, rs, "idepa")
        WNDATA.Bind(Zrdob, rs, "zrdob")
        WNDATA.Bind(model2, rs, "model2")
        WNDATA.Bind(Modcifra2, rs, "modcifra2")
        WNDATA.Bind(Valutacija, rs, "Valutacija") 'UCdate
        ' A kraj value containing a comma is blanked before being shown as BIC, for example "A,B"
        ' becomes "".
        If InStr(Fnc(rs("kraj")), ",") > 0 Then
            rs("kraj") = ""
        End If
        WNDATA.Bind(BIC, rs, "kraj")
        ' The KODANAMENA column is optional. When Jefield reports it, a blank value defaults to
        ' GDSV. Otherwise the code field is disabled and its lookup button hidden.
        If WNDATA.Jefield(rs, "KODANAMENA") Then
            If Fnc(rs("KODANAMENA")).Trim = "" Then
                rs("kodanamena") = "GDSV"
            End If
            WNDATA.Bind(KodaNamena, rs, "kodanamena")
        Else
            KodaNamena.Enabled = False
            ButtonKode.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Both branches must list the same controls. Within this class, attaching happens only at load
    ''' or after a change has detached the handlers, so each handler stays attached at most once.
    ''' </summary>
    Sub setChangeEvents(ByVal postavi As Boolean)
        If postavi Then
            AddHandler ime1.TextChanged, AddressOf RS_TextChanged
            AddHandler ime2.TextChanged, AddressOf RS_TextChanged
            AddHandler ime3.TextChanged, AddressOf RS_TextChanged
            AddHandler ZR.TextChanged, AddressOf RS_TextChanged
            AddHandler Model1.TextChanged, AddressOf RS_TextChanged
            AddHandler Modcifra1.TextChanged, AddressOf RS_TextChanged
            AddHandler Saldo.TextChanged, AddressOf RS_TextChanged
            AddHandler sif1.TextChanged, AddressOf RS_TextChanged
            AddHandler sif2.TextChanged, AddressOf RS_TextChanged
            AddHandler sif3.TextChanged, AddressOf RS_TextChanged
            AddHandler Namen1.TextChanged, AddressOf RS_TextChanged
            AddHandler Dob1.TextChanged, AddressOf RS_TextChanged
            AddHandler Dob2.TextChanged, AddressOf RS_TextChanged
            AddHandler Dob3.TextChanged, AddressOf RS_TextChanged
            AddHandler Idepa.TextChanged, AddressOf RS_TextChanged
            AddHandler Zrdob.TextChanged, AddressOf RS_TextChanged
            AddHandler model2.TextChanged, AddressOf RS_TextChanged
            AddHandler Modcifra2.TextChanged, AddressOf RS_TextChanged
            AddHandler KodaNamena.TextChanged, AddressOf RS_TextChanged
            AddHandler BIC.TextChanged, AddressOf RS_TextChanged
            AddHandler Valutacija.TextChanged, AddressOf RS_TextChanged
        Else
            RemoveHandler ime1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler ime2.TextChanged, AddressOf RS_TextChanged
            RemoveHandler ime3.TextChanged, AddressOf RS_TextChanged
            RemoveHandler ZR.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Model1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Modcifra1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Saldo.TextChanged, AddressOf RS_TextChanged
            RemoveHandler sif1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler sif2.TextChanged, AddressOf RS_TextChanged
            RemoveHandler sif3.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Namen1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Dob1.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Dob2.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Dob3.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Idepa.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Zrdob.TextChanged, AddressOf RS_TextChanged
            RemoveHandler model2.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Modcifra2.TextChanged, AddressOf RS_TextChanged
            RemoveHandler KodaNamena.TextChanged, AddressOf RS_TextChanged
            RemoveHandler BIC.TextChanged, AddressOf RS_TextChanged
            RemoveHandler Valutacija.TextChanged, AddressOf RS_TextChanged
        End If

    End Sub
    ''' <summary>
    ''' The first edit in any watched control enables saving and detaches all handlers, so later
    ''' keystrokes do nothing here until a save or cancel re-arms them.
    ''' </summary>
    Private Sub RS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not GumbPosodobi.Enabled Then GumbPosodobi.Enabled = True
        setChangeEvents(False)
    End Sub
    ''' <summary>
    ''' Saldo and Valutacija turn Enter into Tab here instead of using vbmir.Enter_KeyDown.
    ''' SuppressKeyPress keeps the Enter from reaching the control.
    ''' </summary>
    Private Sub TEXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Saldo.KeyDown, Valutacija.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub GumbPosodobi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPosodobi.Click
        ' Closes the form even if the update reported an error.
        PosodobiClick()
        ' če je sam en entry zapri
        Zapri(Me)
    End Sub
    Sub PosodobiClick()
        POSODOBI_ZAPIS()
    End Sub
    Public Sub POSODOBI_ZAPIS()
        ' EndEdit commits the row view into the table first, so the adapter's Update sees the
        ' values.
        rs.EndEdit()
        sqlupdate()
        GumbPosodobi.Enabled = False
        setChangeEvents(True)
        novi = False
    End Sub
    Private Sub GumbPreklici_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GumbPrekliči.Click
        ' Drops the pending edit first. A new row, or one with no changes, just closes the form.
        rs.CancelEdit()
        If novi Or Not GumbPosodobi.Enabled Then
            Zapri(Me)
        Else
            rs.Row.RejectChanges() ' Mono writes a typed value into the row with no edit begun
            ' After RejectChanges restores the original values, rebinding refreshes the controls
            ' and DoEvents processes queued messages. Both happen while the handlers are still
            ' detached, so the refresh does not mark the row as changed again.
            bindKatalog()
            System.Windows.Forms.Application.DoEvents()
            GumbPosodobi.Enabled = False
            setChangeEvents(True)
        End If
    End Sub
    Private Sub GumbZapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Saves pending changes before closing.
        If GumbPosodobi.Enabled Then PosodobiClick()
        Zapri(Me)
    End Sub
    ''' <summary>Saves the order (when changed) and prints it alone on the payment-order report.</summary>
    Private Sub GumbNatisni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbNatisni.Click
        If GumbPosodobi.Enabled Then PosodobiClick()
        Dim Fr As New Frmotisk
        Fr.Imeizpisa = "DOK_VIRMAN"
        ' Only slots 1 and 2 are filled. Slot 1 is a filter fragment carrying the kljuc value.
        ' Slot 2 is valutacija, or datum when IsnullE is true for valutacija.
        Fr.Par = New Object(2) {}
        Fr.Par(1) = "& kljuc=" & Fnc(rs("kljuc"))
        Fr.Par(2) = If(IsnullE(rs("valutacija")), rs("datum"), rs("valutacija"))
        Fr.Show()
    End Sub
    Private Sub Buttonpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonipart.Click
        ' Disposes any earlier partner form first, so at most one is open from this form.
        If Frmsifpart IsNot Nothing Then Frmsifpart.Dispose()
        Frmsifpart = New sifpartner
        Frmsifpart.Show()
    End Sub
    Private Sub Idepa_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Idepa.Validated

        Dim npartner As System.Data.DataRow
        Dim prvidentry As String = ""
        Dim counter As Integer = 0

        ' Any non-blank code triggers a lookup. Doubling quotes keeps a code like O'B a literal
        ' (O''B). Name is cut to 25 characters, street and place to 30. When no partner is found,
        ' the fields are left as they were.
        If Idepa.Text > " " Then
            npartner = WNDATA.getDR(WNDATA.ocnPART, "SELECT idepa,naziv,ulica,kraj,posta,ziro FROM  PARTNER WHERE IDEPA='" & Idepa.Text.Replace("'", "''") & "' ")

            prvidentry = ""
            counter = 0
            If Not IsNothing(npartner) Then
                WNDATA.SetText(Dob1, Strings.Left(Fnc(npartner("Naziv")), 25))
                WNDATA.SetText(Dob2, Strings.Left(Fnc(npartner("ULICA")), 30))
                WNDATA.SetText(Dob3, Strings.Left(Fnc(npartner("KRAJ")), 30))
                ' The account and BIC are both derived from the partner's ziro value, through
                ' TrkfunOLD and Trkbic respectively.
                prvidentry = vbmir.TrkfunOLD(Fnc(npartner("ziro")))
                WNDATA.SetText(Zrdob, Strings.Left(prvidentry, 30))
                Dim kons As String = vbmir.Trkbic(Fnc(npartner("ziro")))
                WNDATA.SetText(BIC, kons)

            End If
        Else
            ' Clearing the code also clears idepa in the row, but the copied fields stay.
            rs("idepa") = DBNull.Value
        End If
    End Sub
    Private Sub Idepan_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Idepan.Validated
        Dim prvidentry As String = ""
        Dim counter As Integer = 0
        Dim npartner As System.Data.DataRow

        ' Fills the ime1–ime3 and ZR group. A blank code leaves the row untouched, unlike Idepa.
        If Idepan.Text > " " Then
            npartner = WNDATA.getDR(WNDATA.ocnPART, "SELECT idepa,naziv,ulica,kraj,posta,ziro FROM  PARTNER WHERE IDEPA='" & Idepan.Text.Replace("'", "''") & "' ")
            prvidentry = ""
            counter = 0
            If Not IsNothing(npartner) Then
                WNDATA.SetText(ime1, Strings.Left(Fnc(npartner("Naziv")), 25))
                WNDATA.SetText(ime2, Strings.Left(Fnc(npartner("ULICA")), 30))
                WNDATA.SetText(ime3, Strings.Left(Fnc(npartner("KRAJ")), 30))
                ' Strips "IBAN " and "SI56" anywhere in the text, then trims. For example, "IBAN
                ' SI56 1234" becomes "1234".
                prvidentry = Trim(Fnc(npartner("ziro"))).Replace("IBAN ", "").Replace("SI56", "").Trim  'Trkfunkcija
                WNDATA.SetText(ZR, Strings.Left(prvidentry, 30))
            End If
        End If
    End Sub
    Private Sub ButtonKode_Click(sender As System.Object, e As System.EventArgs) Handles ButtonKode.Click
        ShowForm(sifKodenamena, True, FormWindowState.Normal)
    End Sub
    Private Sub Idepa_Load(sender As System.Object, e As System.EventArgs) Handles Idepa.Load

    End Sub
End Class
