' Loads one employee row from the sifzaposleni table, lets the user edit it on a tabbed form, and
' writes it back. A constructor fills RSDS and RSBS, and the current row becomes rs. Load then
' calls bindzap and initzap(True), and initzap clears the flag fields when the code is blank,
' which marks a new record. FormClosing blocks closing while the save button is enabled and
' disposes the lookup forms. sqlupdate stamps the user and time, derives aktiven, ends the edit,
' logs, writes the row and accepts its changes.
Imports System.Data.OleDb
Partial Public Class Vkadri
#Region "Class variables definitions"
#Region "Control variables definitions"

    Private WithEvents DMBS As BindingSource = New BindingSource
    Friend VnovoDM As Boolean = False
    Public DRfin As DataRow = Nothing

    Public novi As Boolean = False
    Public OpozoriloD As Boolean = False
    Public opozorilo As Boolean = False

    Public RSDA As Object = Nothing
    Public RSDS As DataSet = Nothing
    Public RSBS As BindingSource = New BindingSource
    ''' <summary>
    ''' Lookup forms are held here so that FormClosing can dispose each one that was created.
    ''' </summary>
    Public Frmsifpart As sifpartner = Nothing
    Public Frmsifposte As sifposta = Nothing
    Public Frmsifobcine As sifobcine = Nothing
    Public Frmsifdrzave As sifdrzave = Nothing
    Public Frmsifdavcne As sifdavcne = Nothing
    Public Frmsifstrm As Sifstrm = Nothing
    Public Frmsifrazredi As sifrazredi = Nothing
    Public Frmsifrel As sifrelacije = Nothing
#End Region


    Public Sub New(ByVal Pzap As String)
        ' Single quotes in the code are doubled before the text goes into the SQL literal, so a'b
        ' is sent as 'a''b'. The first row of the result becomes rs through RSBS.Current.
        RSDS = WNDATA.getds(ocnod, "select * from sifzaposleni where oznaka='" & Replace(Pzap, "'", "''") & "' ", RSDA, True)
        RSBS.DataSource = RSDS.Tables(0)
        rs = RSBS.Current
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' This overload only stores the caller's dataset and adapter. Load reads rs through initzap,
    ''' so rs must already point at a row before the form loads.
    ''' </summary>
    Public Sub New(ByVal ds As DataSet, ByVal da As Object)
        ' This call is required by the Windows Form Designer.
        RSDA = da
        RSDS = ds
        InitializeComponent()
    End Sub
#End Region

#Region "Modul delavca - osnovni formatek"

#Region "Head - forms events procedures"
    Private Sub Vzap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Posta.Lnaziv = kraj
        zposta.Lnaziv = zkraj
        ddelodajalecposta.Lnaziv = ddelodajaleckraj

        ' bindzap runs before initzap(True), and initzap reads and writes fields of rs.
        bindzap()
        initzap(True)

        ' Every field listed below, grouped by tab, gets the same KeyDown handler. A new input
        ' control must be added here to share that behaviour.
        AddHandler oznaka.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler priimek.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ime.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler emso.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler davcna.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler razmerje.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Ulica.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler kraj.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler telefon.KeyDown, AddressOf vbmir.Enter_KeyDown

        '2. zavihek
        AddHandler drzavljanstvo.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler pog.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler tek_racun.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Tek_racun2.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler rojstni_kraj.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler spol.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler regstev.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler zulica.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler zkraj.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler stopnjainvalidnosti.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler opisinvalidnosti.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ddelodajalecime.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ddelodajalecmaticna.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ddelodajaleculica.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler ddelodajaleckraj.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler izravnava.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler oznakaaop.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler dodatnaoznaka.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler del_mesto.KeyDown, AddressOf vbmir.Enter_KeyDown


        '3. zavihek
        AddHandler usposobljenost.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler izobrazba.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler izobrazbao.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler stopnjastrokovneusposobljenosti.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler poklicnaziv.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler vrstapogodbe.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler delovnorazmerje.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler razlogzadolocencas.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler razporeditevdelcasa.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler krajdela.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler vzrok_odhoda.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler nacinprenehanja.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler mednarodnaodlocba.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler drugapogodba.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler vrstadeldovoljenja.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler stevilkadeldovoljenja.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler organizdajedovoljenja.KeyDown, AddressOf vbmir.Enter_KeyDown

        '7. zavihek Pogodba o zaposlitvi
        AddHandler Pokpogodba.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Pokracun.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler DMaktivno.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler DMjerazlika.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler Pogodba.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler PogodbaJS.KeyDown, AddressOf vbmir.Enter_KeyDown
        AddHandler skupina_prisotnost.KeyDown, AddressOf vbmir.Enter_KeyDown

        '5. zavihek
        AddHandler RegstevVozila.KeyDown, AddressOf vbmir.Enter_KeyDown

    End Sub

    Public Sub initzap(ByVal pnovi As Boolean)
        ' Both buttons start disabled. FormClosing treats an enabled Gumb_posodobi as unsaved
        ' changes, so this reset matters after loading.
        Gumb_posodobi.Enabled = False : Gumb_preklici.Enabled = False
        setChangeEvents(True)
        If pnovi Then
            ' An empty code, or one that compares at or below a space, counts as a new record. The
            ' code box stays editable, and every Boolean flag is set to False instead of being
            ' left null.
            If (Fnc(rs.Item("oznaka")) <= " ") Then
                oznaka.Enabled = True
                novi = True

                rs.Item("nerezident") = False
                rs.Item("davcnajeidtujca") = False
                rs.Item("jeinvalid") = False
                rs.Item("jeinvalidnadkvoto") = False
                rs.Item("jeupokojen") = False
                rs.Item("dopolnilnodelo") = False
                rs.Item("ben") = False
                rs.Item("konkurencnaklavzula") = False
                rs.Item("chk_DJU") = False
                rs.Item("chk_LDP") = False
                rs.Item("chk_S55") = False
                rs.Item("chk_SVS") = False
                rs.Item("chk_PIZ") = False
                ' This group of flags is written only when JeField finds chk_nad60 in the row. The
                ' group of seven is keyed on that one column.
                If (JeField(rs, "chk_nad60")) Then
                    rs.Item("chk_nad60") = False
                    rs.Item("chk_starost") = False
                    rs.Item("chk_vracilo") = False
                    rs.Item("chk_5krat") = False
                    rs.Item("chk_0krat") = False
                    rs.Item("A024") = False
                    rs.Item("A025") = False
                End If
                ' chk_do30 has its own guard, so it is set independently of the chk_nad60 group.
                If (JeField(rs, "chk_do30")) Then
                    rs.Item("chk_do30") = False
                End If
                rs.Item("javnadela") = False
                rs.Item("drugidelodajalec") = False
                rs.Item("detasiran") = False
                oznaka.Select()
                oznaka.Focus()

            Else
                oznaka.Enabled = False
                priimek.Select()
                priimek.Focus()
                priimek.SelectionLength = 0
            End If
        End If
        ' When the fifth tab (index 4) is selected, Odpridelmesto runs. On any other tab, Panel6
        ' is shown instead.
        If (TabControl1.SelectedIndex = 4) Then
            Odpridelmesto()

        Else
            Panel6.Visible = True
        End If
    End Sub
    Private Sub Vzap_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' This applies only when the form is hosted inside another control. Leaving it with a
        ' blank code discards the pending edit of rs.
        If (Not TopLevel) And (oznaka.Text <= " ") Then rs.CancelEdit()
    End Sub

    Private Sub Vzap_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A blank code means nothing worth keeping, so the edit is cancelled and closing goes on.
        ' Otherwise an enabled save button cancels the close until the user saves or cancels.
        If (oznaka.Text <= " ") Then
            rs.CancelEdit()
        Else
            If (Gumb_posodobi.Enabled) Then
                MsgBox("Spremembe še niso shranjene! Izberi SHRANI as PREKLIČI", vbInformation, "Opozorilo")
                e.Cancel = True
            End If
        End If
        ' Disposal runs even when the close was cancelled above.
        If (Not Frmsifpart Is Nothing) Then
            Frmsifpart.Dispose()
        End If
        If (Not Frmsifposte Is Nothing) Then
            Frmsifposte.Dispose()
        End If
        If (Not Frmsifobcine Is Nothing) Then
            Frmsifobcine.Dispose()
        End If
        If (Not Frmsifdrzave Is Nothing) Then
            Frmsifdrzave.Dispose()
        End If
        If (Not Frmsifrazredi Is Nothing) Then
            Frmsifrazredi.Dispose()
        End If
        If (Not Frmsifdavcne Is Nothing) Then
            Frmsifdavcne.Dispose()
        End If
        If (Not Frmsifstrm Is Nothing) Then
            Frmsifstrm.Dispose()
        End If
    End Sub
#End Region

#Region "SUB - SQLUPDATE"
    Public Sub sqlupdate()

        Try


            ' Rows that are unchanged, deleted or detached are skipped entirely. Only added or
            ' modified rows are stamped and written.
            If rs.Row.RowState = DataRowState.Modified Or rs.Row.RowState = DataRowState.Added Then

                ' The creator and creation time are set only once, on the first save of an added
                ' row. Every save updates the last-change user and time.
                If rs.Row.RowState = DataRowState.Added Then
                    rs.Item("vneseluporabnik") = m_userlog
                    rs.Item("datum_vnosa") = Now
                End If

                rs.Item("uporabnik") = m_userlog
                rs.Item("datum_spremembe") = Now
                ' aktiven is derived, not entered. For example, razmerje "D" or "Z" gives True,
                ' and any other value, including blank, gives False.
                If Fnc(rs.Item("razmerje")) = "D" Or Fnc(rs.Item("razmerje")) = "Z" Then rs.Item("aktiven") = True Else rs.Item("aktiven") = False
                ' EndEdit pushes the view's pending values into the DataRow, so the log and the
                ' update see the final values and the row state.
                rs.EndEdit()
                If Not IsNothing(ocnODlog) Then
                    ' The log is written only when a log connection exists, and only for modified
                    ' rows. A newly added row is not logged here.
                    If rs.Row.RowState = DataRowState.Modified Then
                        pisi_DBlog(ocnODlog, "sifzaposleni", StatementType.Update, rs.Row, True)
                    End If
                End If


                ' The update targets the row whose OZNAKA equals the current code, formatted
                ' through SqlStr.
                updateDR(ocnod, "sifzaposleni", rs.Row, "WHERE OZNAKA=" & SqlStr(Fnc(rs("OZNAKA")), True))
                ' The row is written: the next save updates it and the list has nothing left to write.
                rs.Row.AcceptChanges()


            End If
        Catch ex As Exception
            ' Any failure is only shown as a message. When it happens before AcceptChanges, the
            ' row keeps its Added or Modified state, so a later call tries the write again.
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region
#End Region

End Class
