' Loads and edits strmdel rows, each pairing a worker with an order and a percentage, in a bound
' grid that shows each code's name beside it. On load the form restores its saved layout, fills
' the grid through odpriDS and sets up lookup SQL for the order and worker columns. On closing it
' saves the layout again. odpriDS seeds strmdel from active employees when its check query finds
' nothing, narrows the rows by the order and worker filter boxes, and rebinds the grid. The
' search, print, Excel and Word buttons all act on that same grid.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class sifdelstrm
    Inherits System.Windows.Forms.Form

    Dim TabelaUpdate As Boolean = False
    Dim sifkljuc As String = "kljuc"
    Dim nalozeno As String ' the filter of the list loaded


    ''' <summary>
    ''' Presets the worker filter, so the first load in sif_Load shows only that worker's rows.
    ''' </summary>
    Public Sub New(ByVal Pzap As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        DGzap.SetText = Pzap
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Pdatum is untyped and goes into both date bounds, so the range starts as a single day.
    ''' </summary>
    Sub New(ByVal Pdatum)
        InitializeComponent()
        UCDatumOd.Value = Pdatum
        UCDatumDo.Value = Pdatum
    End Sub
    ''' <summary>
    ''' The saved layout is read before the data is bound, and the combo columns are configured only
    ''' after odpriDS and TabelaZapisanje. Order lookups use the WIS connection and worker lookups
    ''' use OD. The worker dropdown lists only active employees, while its validation query accepts
    ''' any code.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela, "", True) '...beri iz datoteke parametre obrazca s preteklega zagona

        odpriDS()

        TabelaZapisanje()
        Dim stolpecStrm As DGcomboColumn = DGtabela.Columns("dgcolstrm")
        dgcolstrm.SQLcn = "WIS"
        dgcolstrm.SQLdropdown = "Select nalog as [Nalog], opis as [Opis] from nalogi"
        dgcolstrm.SQLvalid = "Select nalog,opis from nalogi where nalog='#Text#'"
        dgcolstrm.SQLwherenum = "nalog>='#Text#'"
        dgcolstrm.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        dgcolstrm.sqlwherestringdo2 = "opis>='#Text#' ORDER BY OPIS"
        dgcolstrm.TDgcol = "dgcolnazivstrm"

        Dim stolpecDelavec As DGcomboColumn = DGtabela.Columns("dgcoldelavec")
        stolpecDelavec.SQLcn = "OD"
        stolpecDelavec.SQLdropdown = "Select Oznaka, priimek+' '+ime as [Ime] from sifzaposleni where aktiven<>0"
        stolpecDelavec.SQLvalid = "Select Oznaka, priimek+' '+ime as Ime from sifzaposleni where oznaka='#Text#'"
        stolpecDelavec.SQLwherenum = "oznaka>='#Text#'"
        stolpecDelavec.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        stolpecDelavec.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        dgcoldelavec.TDgcol = "dgcolnazivdelavca"
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela) '...shrani v datoteko parametre obrazca
        ' Closing always goes ahead once the layout has been saved.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Builds the display query with subqueries for the order description and the worker's full
    ''' name, then loads it with getds and rebinds the grid, binding source and navigator.
    ''' </summary>
    Public Sub odpriDS()

        Dim Stavek1 As String
        Dim ST As String

        Stavek1 = "select delproc.*,vp.naziv as nazivvp, sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca  from (delproc left outer join vp on delproc.vp=vp.sifra) left outer join sifzaposleni on delproc.delavec=sifzaposleni.oznaka "

        Stavek1 = " Select strmdel.* , "
        Stavek1 += " ( select opis from nalogi where strmdel.strm=nalogi.nalog) AS nazivstrm,"
        Stavek1 += " ( select priimek + ' ' + ime from sifzaposleni where strmdel.delavec=sifzaposleni.oznaka)  AS Nazivdelavca  from strmdel "

        ' Najdiv runs before the filter is appended. When it returns False, one row is inserted
        ' for each active employee with razmerje 'D' and a non-null strm, at 100 percent and dated
        ' today.
        If Not wndata.Najdiv(wndata.ocnod, Stavek1) Then

            Dim dtZaposleni As DataTable = wndata.getdt(wndata.ocnod, "select oznaka, strm from sifzaposleni where  aktiven and razmerje='D' and not " & wndata.sqlISNULL(wndata.ocnod, "strm"))
            For Each drS As DataRow In dtZaposleni.Rows
                wndata.INSERTDR(wndata.ocnod, "strmdel", New String() {"delavec", "strm", "procent", "datumo"}, _
                                New Object() {drS.Item("oznaka"), drS.Item("strm"), 100, Today})
            Next

        End If
        ' ST names only the strmdel columns, without the nazivstrm and Nazivdelavca subqueries, and
        ' getds receives it next to the display query.
        ST = "select *  from strmdel "
        Dim SW As String = ""
        ' Each filter box that is not blank adds an equality condition with single quotes doubled;
        ' an order text O'1, for example, becomes strm='O''1'.
        If DGstrm.Text > " " Then SW = wndata.SqlWHEREand(SW, " strmdel.strm='" & Replace(DGstrm.Text, "'", "''") & "' ")
        If DGzap.Text > " " Then SW = wndata.SqlWHEREand(SW, " strmdel.delavec='" & Replace(DGzap.Text, "'", "''") & "' ")
        Stavek1 &= SW
        ' Records the filter the list was loaded with; worker A1 with no order gives A1 followed
        ' by a tab.
        nalozeno = DGzap.Text & vbTab & DGstrm.Text

        Try

            dsTABELA = wndata.getds(wndata.ocnod, Stavek1, DAtabela, True, dsTABELA, ST)
            WNDATA.daaddhanlerwod(DAtabela) ' a row added gets its key back (a later change or delete finds it)
            DGtabela.AutoGenerateColumns = False



            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

        Catch ex As Exception
            ' A load failure is only shown in a message box, and the grid stays bound to whatever
            ' it had before.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character 13 is Enter, so pressing it runs the same search as the search button, with
        ' sifkljuc as the key.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Text, False)
    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Text)
    End Sub

End Class
