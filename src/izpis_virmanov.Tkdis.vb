' Lists payment orders from a table in a grid, saves edits back through a data adapter, opens
' single orders in Virman forms and exports the listed orders to a payment file. Edits set
' TabelaUpdate through the binding source's ListChanged, and row or grid validation then pushes
' them with sqlupdate; the export also saves each row itself as it stamps it. In the fixed-width
' export, two header records with the payer account, batch number, total and count come before one
' 180-character record per order, all taken from the binding source's current view. XML and ISO
' formats are handed to zapisiXML and zapisiXMLISO.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Xml.XPath
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security


Partial Public Class izpis_virmanov
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Kept as Object, so Update is bound late at run time; the same adapter, with dsTABELA and the
    ''' binding source, is passed to each new Virman form.
    ''' </summary>
    Private DAtabela As Object

    '---------  OBRABA DOGODKOV NA DGVIEW---------------------------------------------------------------------------------------------------
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The form of the filter follows the column's type in the table (Mono's cells are all of ValueType Object).
        ' This list has no box of earlier filters, and its caption shows none.
        DGsetfilter(DGTabela, TABELABindingSource, filtertext.Text, False, New ToolStripComboBox, "")
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGTabela, TABELABindingSource, filtertext.Text, True, New ToolStripComboBox, "")
    End Sub

    ''' <summary>
    ''' TabelaUpdate is cleared only after a successful Update, so after an error it stays True and
    ''' the next row or grid validation tries again.
    ''' </summary>
    Sub sqlupdate()
        If dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The flag is raised only while the dataset really holds changes, so a move or refresh of the
    ''' list alone causes no save.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not dsTABELA Is Nothing Then
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving on row validation sends each finished row to the database as the user leaves it; the
    ''' Validated handler below covers leaving the grid itself.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGTabela.RowValidated
        If TabelaUpdate Then sqlupdate()
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGTabela.Validated
        If TabelaUpdate Then sqlupdate()
    End Sub


    ''' <summary>
    ''' An open Virman form whose kljuc equals pkljuc is brought forward instead of opening a second
    ''' one. An empty key starts a new order: filter and sort are dropped, a row is added and filled
    ''' by novivir, and only then is the new form built on the binding source.
    ''' </summary>
    Public Sub Pokazivirman(ByVal pkljuc As Object)
        Dim frmtekst As String
        Dim xfrm As Virman
        For Each f As Form In Application.OpenForms
            frmtekst = f.Name
            If frmtekst = "Virman" Then
                xfrm = f
                If xfrm.rs("kljuc") = pkljuc Then
                    xfrm.WindowState = FormWindowState.Normal
                    xfrm.BringToFront()
                    Exit Sub
                End If
            End If
        Next
        If IsnullE(pkljuc) Then
            TABELABindingSource.RemoveFilter()
            TABELABindingSource.RemoveSort()
            DodajVrstico(TABELABindingSource)
            novivir()
        End If
        frmNovi = New Virman(dsTABELA, DAtabela, TABELABindingSource)
        frmNovi.Show()
    End Sub

    ''' <summary>
    ''' Fills the current row, just added by Pokazivirman, with the company's name, address and
    ''' place from RSM, each cut to 30 characters (a 40-character name keeps its first 30), and with
    ''' fixed default codes.
    ''' </summary>
    Sub novivir()

        Dim drv As DataRowView
        drv = TABELABindingSource.Current()
        drv("Ime1") = Microsoft.VisualBasic.Left(RSM("NAZIV"), 30)
        drv("Ime2") = Microsoft.VisualBasic.Left(RSM("NASLOV"), 30)
        drv("Ime3") = Microsoft.VisualBasic.Left(RSM("POSTA") & " " & RSM("KRAJ"), 30)
        drv("zr") = TrkfunOLD(combozr.Text)
        drv("sif1") = "A "
        drv("sif2") = "30"
        drv("sif3") = "11"
        drv("datum") = Today
        drv("model1") = "99"
        ' Set only where Jefield finds the column, so tables without it still work.
        If Jefield(drv, "KODANAMENA") Then drv("kodanamena") = "GDSV"

    End Sub


    Private Sub DGtabela_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGTabela.GotFocus
    End Sub
    ''' <summary>
    ''' Builds an incremental search text from keys typed in the read-only grid. A printable key
    ''' starts a new text when the box is empty or DateDiff counts more than one second since the
    ''' last key, otherwise it is appended; a control key clears the text. Each key sets the timer
    ''' to 500 ms and enables it.
    ''' </summary>
    Private Sub DGtabela_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGTabela.KeyPress
        If Not DGTabela.ReadOnly Then Exit Sub
        If e.KeyChar >= " " Then
            If iscitext.Text = "" Or DateDiff(DateInterval.Second, Zadnji_cas, Now) > 1 Then
                iscitext.Text = e.KeyChar
            Else
                iscitext.Text = iscitext.Text & e.KeyChar
            End If
            Timer1.Interval = 500
            Timer1.Enabled = True
            Zadnji_cas = Now
        Else
            iscitext.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Searches column idepa only when the text changed since the last tick, so typing "AB" within
    ''' one tick runs one search for "AB"; the next tick sees no change, stops the timer and clears
    ''' both texts so the following key starts afresh.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If iscitext.Text <> Zadnji_iscitext Then
            Zadnji_iscitext = iscitext.Text
            DGisci(DGTabela, iscitext.Text, TABELABindingSource, "idepa", False, False)
        Else
            Timer1.Enabled = False
            iscitext.Text = ""
            Zadnji_iscitext = ""
        End If
    End Sub
    ''' <summary>
    ''' After checking the payer account and file name, XML and ISO go to their own writers;
    ''' otherwise the fixed-width file is written in two passes, first counting rows and summing
    ''' amounts for the headers, then writing one record per row while stamping and saving it.
    ''' </summary>
    Private Sub EP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EP.Click
        Dim EPpl As StreamWriter
        Dim ltrk As String
        Dim lmedij As String
        Dim lzrdob As String
        Dim lvaluta As String
        Dim lsaldo As String
        Dim rss As DataRowView
        Dim stevec As Integer
        Dim sesto As Decimal
        Dim lprej As String
        Dim novista As Boolean
        Dim xsl As String
        Dim txt As String
        Dim medijdva As String
        Dim vkip As Decimal
        Dim xsif As String
        ' ----------------------------------------------------------------------------------------------------------------
        ' ---------- IZPIS V TXT DATOTEKO----------------------------------------------------------------------------
        ' ----------------------------------------------------------------------------------------------------------------
        ltrk = Trkfun(combozr.Text)
        If Len(ltrk) < 10 Then MsgBox("TRK PODJETJA V PODATKIH O PODJETJU NI PRAVILNO VNEŠEN", MsgBoxStyle.Critical, "NAPAKA") : Exit Sub
        If Len(Trim(Tkdis.Text)) = 0 Then MsgBox("IME DATOTEKE ZA ZAPIS PODATKOV NI PRAVILNO VNEŠENO", MsgBoxStyle.Critical, "NAPAKA") : Exit Sub


        ' After these two lines Option2 is checked, whatever its state before.
        If Option2.Checked Then Option1.Checked = True
        If Not Option2.Checked Then Option2.Checked = True
        If TABELABindingSource.Count = 0 Then
            MsgBox("Ni izbranih nalogov za novi paket. Preverite opcijo 'Skrij že pripravljene pakete'." & vbNewLine & Err.Description, MsgBoxStyle.OkOnly, "Napaka")
            Exit Sub
        End If
        If RBxml.Checked = True Then
            zapisiXML()
            Exit Sub
        End If
        If RBISO.Checked = True Then
            zapisiXMLISO()
            Exit Sub
        End If

        Try
            EPpl = New StreamWriter(Tkdis.Text, False, System.Text.Encoding.GetEncoding(1250)) ' one byte a letter (180-byte records), as the users' Windows writes it
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try


        stevec = 0
        sesto = 0
        For Each rss In TABELABindingSource
            stevec = stevec + 1
            ' Each amount is rounded to cents before adding, as in the row records, so the header
            ' total equals the sum of written amounts. Math.Round rounds halves to even.
            sesto = sesto + Math.Round(Fn(rss("saldo")), 2)
        Next
        ' The batch number is six digits, left-padded with zeros: "12" gives "000012". An empty or
        ' zero entry takes 1 from the counter, so that the next packet gets 2.
        If Val(medij.Text) = 0 Then medij.Text = updatestevec(ocnwis, "maticni", "stmedija", "")
        If Val(medij.Text) > 0 Then
            medijdva = PADL(medij.Text.Trim, 6, "0")
        Else
            medijdva = "000001"
        End If
        If Len(ltrk) < 10 Then MsgBox("TRK PODJETJA V MATIČNIH PODATKIH NI PRAVILNO VNEŠEN", MsgBoxStyle.Critical, "NAPAKA")
        ' The payer account must be exactly 15 characters; the check above only warns, this one
        ' stops the export.
        If Len(ltrk) <> 15 Then MsgBox("Napaka v TRK PODJETJA!", MsgBoxStyle.OkOnly, "NEPRAVILNI PODATEK V NALOGU") : Exit Sub
        ' Header names come from the first row of the current view; the count check above
        ' guarantees there is one.
        rss = TABELABindingSource(0)

        ' A blank ime1 falls back to the company name and place from RSM.
        If Fnc(rss("ime1")) > " " Then
            xsl = PADr(ltrk, 18, " ") & fs(rss("ime1"), 35) & fs(rss("ime2"), 10)
        Else
            xsl = PADr(ltrk, 18, " ") & fs(RSM("Naziv"), 35) & fs(RSM("Kraj"), 10)
        End If
        ' Date text in dd.MM.yyyy form becomes ddMMyy: characters 1-2, 4-5 and the last two.
        lvaluta = Microsoft.VisualBasic.Left(Datpla2.Text, 2) & Mid(Datpla2.Text, 4, 2) & Microsoft.VisualBasic.Right(Trim(Datpla2.Text), 2)
        ' First header: 18 account, 35 name, 10 place, 6 value date, 3 batch from medij.Text,
        ' "016", 104 spaces and "0", 180 in all. Rows are stamped with the six-digit medijdva
        ' instead.
        EPpl.WriteLine(xsl & fs(lvaluta, 6) & fs(medij.Text, 3) & "016" & Space(104) & "0")
        ' Second header: total in cents to 15 digits and row count to 5, then "11", 94 spaces and
        ' "9"; 1234.50 over 7 rows gives 000000000123450 and 00007.
        EPpl.WriteLine(xsl & Microsoft.VisualBasic.Right("000000000000000" & Trim(Format(Int(sesto * 100), "")), 15) & Microsoft.VisualBasic.Right("00000" & Trim(Format(stevec, "")), 5) & "11" & Space(94) & "9")
        novista = False
        For Each rss In TABELABindingSource


            novista = False
            If Fnc(rss("ZR")) <> ltrk Then
                rss("ZR") = ltrk
                novista = True
            End If

            xsl = Trkfun(Trim(Fnc(rss("zrdob"))))
            ' The export stops at the first bad payee account, with no success message and the batch
            ' number left as it is. Rows handled before it have already been stamped and saved.
            If Len(xsl) <> 15 Then MsgBox("Napaka v TR računu! DATOTEKA NI USPEŠNO PRIPRAVLJENA! ", MsgBoxStyle.Critical, "NEPRAVILNI PODATEK V NALOGU") : EPpl.Close() : Exit Sub
            xsl = PADr(xsl, 18, " ")

            ' Only one model gets the default per row: model1 when it or its reference is empty,
            ' else model2 under the same test.
            If Fnc(rss("model1")) = "" Or Fnc(rss("modcifra1")) = "" Then
                rss("model1") = "99"
                novista = True
            ElseIf Fnc(rss("model2")) = "" Or Fnc(rss("modcifra2")) = "" Then
                rss("model2") = "99"
                novista = True
            End If
            txt = Trim(Fnc(rss("namen1"))) & " " & Trim(Fnc(rss("namen2"))) & " " & Trim(Fnc(rss("namen3")))
            vkip = Math.Round(Fn(rss("saldo")), 2)
            lvaluta = Microsoft.VisualBasic.Left(Datpla2.Text, 2) & Mid(Datpla2.Text, 4, 2) & Microsoft.VisualBasic.Right(Trim(Datpla2.Text), 2)
            ' A stored VALUTACIJA goes into the file only when later than today; otherwise the
            ' form's date is used. An empty VALUTACIJA is filled from the date picker.
            If Not IsnullE(rss("VALUTACIJA")) Then
                If rss("VALUTACIJA") > Today Then lvaluta = Format(rss("VALUTACIJA"), "ddMMyy")
            ElseIf Not IsNothing(Datpla2.Value) Then
                rss("valutacija") = Datpla2.Value
                novista = True
            End If
            ' Stamping the batch and ending the edit leaves the row as a pending change, which
            ' sqlupdate saves before its record is written.
            rss("sdk") = medijdva
            rss.EndEdit()

            sqlupdate()
            xsif = "88" & fs(Fnc(rss("sif2")), 2) & fs(Fnc(rss("sif3")), 2)
            If Trim(txt) <= " " Then txt = "Plačilo"
            ' Widths: 18 account, 35 and 10 payee name and place, "0", 2+22 first model and
            ' reference, 35 purpose, " 00000", 6 code ("88" plus sif2 and sif3), 13 amount in
            ' cents (45.67 gives 0000000004567), 2+22 second model and reference, 6 value date and
            ' "01": 180.
            EPpl.WriteLine(xsl & fs(Fnc(rss("dob1")), 35) & fs(Fnc(rss("dob3")), 10) & "0" & fs(Fnc(rss("model1")), 2) & fs(Fnc(rss("modcifra1")), 22) & fs(txt, 35) & " 00000" & xsif & Microsoft.VisualBasic.Right("0000000000000" & Trim(Format(Math.Round(vkip * 100, 0), "")), 13) & fs(Fnc(rss("model2")), 2) & fs(Fnc(rss("modcifra2")), 22) & fs(lvaluta, 6) & "01")

        Next


        TABELABindingSource.MoveLast()
        EPpl.Close()
        Setnormal()
        MsgBox("Datoteka:  " & Trim(Tkdis.Text) & " je pripravljena." & vbNewLine & stevec & " NALOGOV,   Skupaj: " & Format(sesto, "###,##0.00") & " EUR", MsgBoxStyle.OkOnly, "PRENOS JE KONČAN")
        ' The box is first advanced by one; the counter's value then replaces it, and if that call
        ' throws, the local increment stays.
        medij.Text = Val(medij.Text) + 1
        Try
            medij.Text = updatestevec(ocnwis, "maticni", "stmedija", "")
        Catch ex As Exception
        End Try
    End Sub

End Class
