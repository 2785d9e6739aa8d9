' A Windows Forms editor for prometn rows that loads them into the DGtabela grid, joined to the
' names of the matching dodatki entry and worker. On load it restores the saved grid layout, opens
' the data, and sets up lookup queries for the sifra and delavec combo columns. odpriDS builds the
' joined query from optional filters: the DGOsnova and DGzap texts, plus two date ranges on datumn
' and datumi. It opens the grid with that query and then hooks oleOnRowUpdatedodtegdel to the
' grid's adapter. Closing the form saves the grid layout again.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb

Partial Public Class sifprometn
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGOsnova As CYTELIO.DGcombo
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGzap As CYTELIO.DGcombo
    Friend WithEvents Buttonodteg As System.Windows.Forms.Button
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents UCdatumido As CYTELIO.UCdate
    Friend WithEvents UCdatumiod As CYTELIO.UCdate
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxObdobjeStroski As System.Windows.Forms.GroupBox
    Friend WithEvents UCDatumndo As CYTELIO.UCdate
    Friend WithEvents ucDatumnod As CYTELIO.UCdate
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dgcoldelavec As CYTELIO.DGcomboColumn
    Friend WithEvents dgcolnazivdelavca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsifra As CYTELIO.DGcomboColumn
    Friend WithEvents dgcolnazivvp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolvrednost As CYTELIO.DGNumericColumn
    Friend WithEvents dgcolopis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcoldatumn As CYTELIO.DGDateColumn
    Friend WithEvents dgcoldatumi As CYTELIO.DGDateColumn
    Friend WithEvents dgcoldatumo As CYTELIO.DGDateColumn
    Friend WithEvents dgcoldatumr As CYTELIO.DGDateColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PripraviXML As System.Windows.Forms.Button
    Friend WithEvents IzpisiIrek As System.Windows.Forms.Button
    Friend WithEvents IzpisiREK As System.Windows.Forms.Button
    Friend WithEvents Izpisiobraun As System.Windows.Forms.Button
    Friend WithEvents VD As System.Windows.Forms.ComboBox
    Friend WithEvents DatumREK As CYTELIO.UCdate
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Datump As CYTELIO.UCdate
    Friend WithEvents Vkljucidodatke As System.Windows.Forms.CheckBox

    Dim Frmodt As Form = Nothing 'forma Šifranti
    Dim par1 As String = "" 'vrednost param. s forme šifranta
    Dim par6 As String = ""
    Dim individualni As Boolean = False
    Dim decmestrek As Long = 2

    ''' <summary>
    ''' Fills the worker filter before Load runs, so the first odpriDS call already limits rows to
    ''' prometn.delavec equal to Pzap.
    ''' </summary>
    Sub New(ByVal Pzap As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        DGzap.SetText = Pzap
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Dim sifkljuc As String = "kljuc"
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'NALAGANJE tabel/form 
        Citaj_TABformo(Me, DGtabela, "", True)
        ' The navigator is attached before odpriDS, so it is in place when the data is opened.
        DGtabela.SETBN = TabelabindingNavigator
        odpriDS()

        ' Both lookups are query templates built around a #Text# marker: one lists every dodatek,
        ' one checks an exact code, and the others filter by code, by part of the name, or by
        ' names from a start value.
        Dim CMB1 As DGcomboColumn = DGtabela.Columns("dgcolsifra")
        With CMB1
            .SQLcn = "OD"
            .SQLdropdown = "Select sifra as [Šifra], naziv as [Naziv],Tip from dodatki"
            .SQLvalid = "Select sifra, naziv from dodatki where sifra='#Text#'"
            .SQLwherenum = "sifra>='#Text#'"
            .sqlwherestring = "naziv like '%#Text#%' ORDER BY naziv"
            .sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
            .DGcolsizes = "90,FILL,90"
            .DGwidth = 400
        End With
        ' Links to dgcolnazivvp, the column the joined query fills from dodatki.naziv.
        dgcolsifra.TDgcol = "dgcolnazivvp"

        Dim CMB2 As DGcomboColumn = DGtabela.Columns("dgcoldelavec")
        With CMB2
            .SQLcn = "OD"
            ' This sets the Tag of the DGzap filter combo, not of CMB2, even though it sits inside
            ' the With block.
            DGzap.Tag = "U"
            ' The dropdown offers only active workers (aktiven<>0). The check query has no such
            ' condition, so the code of an inactive worker still passes validation.
            .SQLdropdown = "Select Oznaka , priimek+' '+ime as [Ime] from sifzaposleni where aktiven<>0"
            .SQLvalid = "Select Oznaka, priimek+' '+ime as Ime from sifzaposleni where oznaka='#Text#'"
            .SQLwherenum = "oznaka>='#Text#'"
            .sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
            .sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        End With
        dgcoldelavec.TDgcol = "dgcolnazivdelavca"

    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        ' Closing is never blocked; the layout is saved first.
        e.Cancel = False
    End Sub

    Public Sub odpriDS()
        ' -- UVODNI SELECT  --
        Dim sSQL As String
        Dim GldodSQL As String

        Dim ssqltable As String
        ' Left outer joins keep prometn rows that have no matching dodatek or worker; for those
        ' rows nazivvp and nazivdelavca come back null.
        ssqltable = "select prometn.*,dodatki.naziv as nazivvp, "
        ssqltable += " sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca "
        ssqltable += " from (prometn left outer join dodatki on prometn.sifra=dodatki.sifra) left outer join sifzaposleni on prometn.delavec=sifzaposleni.oznaka "

        ' A plain select with no joins and no filters, passed to Odprids alongside the joined
        ' query.
        sSQL = "select *  from prometn "

        GldodSQL = "" 'nastavitev prenosa spremenljivih parametrov
        ' The string comparison skips empty text and a lone space. Single quotes are doubled, so a
        ' code such as O'1 becomes O''1 inside the literal.
        If DGOsnova.Text > " " Then 'dodatek za filter v SQL stavek
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.sifra='" & Replace(DGOsnova.Text, "'", "''") & "' ")
        End If
        If DGzap.Text > " " Then  'dodatek za filter v SQL stavek
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.delavec='" & Replace(DGzap.Text, "'", "''") & "' ")
        End If


        ' Each date bound is added only when its picker holds a valid date, and is formatted
        ' through sqlDatevalue for the ocnod connection.
        If IsDate(ucDatumnod.Value) Then
            'transform datum in sql datum,
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.datumn>=" & sqlDatevalue(ocnod, ucDatumnod.Value))
        End If

        ' The upper bound is moved one day forward and compared with <. For example, an end date
        ' of 31.1. gives datumn < 1.2., which includes every time on 31.1.
        If IsDate(UCDatumndo.Value) Then
            'transform datum in sql datum,
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.datumn<" & sqlDatevalue(ocnod, DateAdd(DateInterval.Day, 1, CDate(UCDatumndo.Value))))
        End If

        ' The datumi range works like the datumn range, with the same one-day shift on its upper
        ' bound.
        If IsDate(UCdatumiod.Value) Then
            'transform datum in sql datum,
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.datumi>=" & sqlDatevalue(ocnod, UCdatumiod.Value))
        End If
        If IsDate(UCdatumido.Value) Then
            'transform datum in sql datum,
            GldodSQL = SqlWHEREand(GldodSQL, " prometn.datumi<" & sqlDatevalue(ocnod, DateAdd(DateInterval.Day, 1, CDate(UCdatumido.Value))))
        End If

        ' The collected conditions follow the joins directly. With no filters set, GldodSQL is
        ' empty and every row loads.
        ssqltable += GldodSQL

        'odpri originalni DataSet z transformacijo   
        DGtabela.Odprids(ssqltable, sSQL, False)
        ' The handler can only be attached here, because DGtabela.DA is read after Odprids has
        ' opened the data.
        daaddhanlerodtegdel(DGtabela.DA)
    End Sub

    Public Sub daaddhanlerodtegdel(ByVal da As OleDbDataAdapter)
        ' Removing the handler before adding it stops a second odpriDS call on the same adapter
        ' from attaching it twice. Removing a handler that is not attached does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedodtegdel
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedodtegdel
    End Sub

End Class
