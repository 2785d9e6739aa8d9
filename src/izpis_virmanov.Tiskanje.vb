' Handles printing and export for the payment-order form. It builds report parameters and
' SQL-style filter text for Frmotisk windows, can step through the orders one at a time in a
' dialog, and keeps the export path in Tkdis matched to the chosen format and account. Both print
' handlers read rows from TABELABindingSource and the date range from Datpla0 and Datpla1, and
' both stop when that source has no rows.
Imports CYTEREN = CYTELIO.WNDATA
Partial Public Class izpis_virmanov
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim Fr As Frmotisk
        If Option2.Checked = False Then Option2.Checked = True
        ' Returning here also keeps prikaz from starting on an empty source, where Position would
        ' be -1.
        If TABELABindingSource.Count = 0 Then Exit Sub
        If Check2.Checked Then
            prikaz()
        End If

        Fr = New Frmotisk
        With Fr
            .Imeizpisa = "DOK_VIRMAN"
            .Par = New Object(2) {}
            .Par(1) = "&  kljuc=" & TABELABindingSource.Current("KLJUC")
            .Par(1) = "& datum>=" & CYTEREN.sqlDatevalue(CNvir, Datpla0.Value) & " and datum<= " & CYTEREN.sqlDatevalue(CNvir, Datpla1.Value)
            ' Trim > " " is a string comparison that is true for any non-blank text, so an empty
            ' box adds no condition to the filter.
            If DGprejemnik.Text.Trim > " " Then .Par(1) = .Par(1) & " and dob1=" & CYTEREN.SqlStr(DGprejemnik.Text, True)
            If DGime.Text.Trim > " " Then .Par(1) = .Par(1) & " and ime1=" & CYTEREN.SqlStr(DGime.Text, True)
            If Chkizbrani.Checked Then .Par(1) = .Par(1) & " and virman='->' "
            .Par(2) = Datpla2.Value
            .Par(2) = Datpla2.Value

            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Shows every row of TABELABindingSource in turn, each in its own modal Virman dialog,
    ''' starting from the first row.
    ''' </summary>
    Sub prikaz()
        TABELABindingSource.MoveFirst()
        While True

            Dim frv As New Virman(dsTABELA, DAtabela, TABELABindingSource)
            frv.ShowDialog()
            frv.Dispose()
            ' The position is checked after the dialog closes, so the last row is shown too. With
            ' 3 rows, the dialog opens for positions 0, 1 and 2, as long as the dialog leaves
            ' Position and Count unchanged.
            If TABELABindingSource.Position = TABELABindingSource.Count - 1 Then Exit While
            TABELABindingSource.MoveNext()
        End While

    End Sub

    ''' <summary>
    ''' The handler is also wired to chkmnozicno, so toggling that box renames the file. Running it
    ''' again with the same settings gives the same path.
    ''' </summary>
    Private Sub Oblika_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBxml.CheckedChanged, RBISO.CheckedChanged, RBtkdis.CheckedChanged, chkmnozicno.CheckedChanged
        Dim fn As String

        fn = vbmir.StripFileName(Tkdis.Text)
        ' A trailing backslash is added only when the folder is not blank. With a folder of
        ' C:\Izvoz and ISO chosen without chkmnozicno, Tkdis becomes C:\Izvoz\SEPA_ISO.XML.
        If fn > " " Then
            If Microsoft.VisualBasic.Right(fn, 1) <> "\" Then fn = fn & "\"
        End If
        If RBxml.Checked Then
            Me.chkmnozicno.Visible = True
            If Me.chkmnozicno.Checked Then
                Tkdis.Text = fn & "MnozicniNalogiDomaci.xml"
            Else

                Tkdis.Text = fn & "NalogiDomaci.xml"
            End If

        ElseIf RBISO.Checked Then
            Me.chkmnozicno.Visible = True
            If Me.chkmnozicno.Checked Then
                Tkdis.Text = fn & "Mnozicni_SEPA_ISO.XML"
            Else
                Tkdis.Text = fn & "SEPA_ISO.XML"
            End If
        Else
            Tkdis.Text = fn & "TKDIS.TXT"
            Me.chkmnozicno.Visible = False
        End If
    End Sub
    Private Sub TiskajSeznam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiskajSeznam.Click
        Dim Fr As Frmotisk
        Dim banka As String
        ' As Natisni naloge: with no rows there is no current order to read, and no list is printed.
        If TABELABindingSource.Count = 0 Then Exit Sub
        Fr = New Frmotisk
        With Fr
            Fr.Imeizpisa = "POR_ZVIRMAN"
            ReDim Fr.Par(4)
            banka = vbmir.Trkfun(combozr.Text)
            Fr.Par(1) = vbmir.Fnc(TABELABindingSource.Current("Idepa"))
            Fr.Par(4) = banka & "   "
            Fr.Par(2) = Datpla1.Value
            ' Par(0) is a heading. It shows one date when both pickers are equal and a from/to
            ' period otherwise.
            If Datpla0.Value = Datpla1.Value Then
                Fr.Par(0) = " za dan: " & Datpla0.Text
            Else
                Fr.Par(0) = " za obdobje od: " & Datpla0.Text & " do: " & Datpla1.Text
            End If
            ' A row matches if zr equals either the value from vbmir.Trkfun or the trimmed combo
            ' text. This date filter uses CYTEREN.ocngk, while Command1 uses CNvir.
            Fr.Par(3) = "& ( zr=" & CYTEREN.SqlStr(banka, True) & " or zr=" & CYTEREN.SqlStr(combozr.Text.Trim, True) & ")" _
             & " and DATUM>=" & CYTEREN.sqlDatevalue(CYTEREN.ocngk, Datpla0.Value) & " AND DATUM<=" & CYTEREN.sqlDatevalue(CYTEREN.ocngk, Datpla1.Value)
            If Chkizbrani.Checked Then
                Fr.Par(3) = Fr.Par(3) & " AND VIRMAN='->' "
                Fr.Par(0) = Fr.Par(0) & " SAMO IZBRANI"
            End If
            .Show()
        End With

    End Sub
    Private Sub Chkpaketi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkpaketi.Click
        If Option2.Checked Then odpriDS()



    End Sub
    Private Sub RefPredpona_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefPredpona.Validated

        vbmir.Shrani_FORMElement(Me, RefPredpona)
    End Sub
    Private Sub Tkdis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tkdis.TextChanged

    End Sub
    Private Sub combozr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combozr.SelectedIndexChanged
        If combozr.SelectedIndex >= 0 Then
            ' APOTI is indexed in parallel with the combo items. Only a non-blank entry replaces
            ' the path in Tkdis.
            If APOTI(combozr.SelectedIndex) > " " Then Tkdis.Text = APOTI(combozr.SelectedIndex)
        End If
    End Sub

    Private Sub combozr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combozr.TextChanged

        LBanka.Text = vbmir.TRkbanka(combozr.Text)
    End Sub


    Private Sub DGime_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGime.Validated, DGprejemnik.Validated
        odpriDS()
        ' After either filter box is validated, the data is reloaded and the last row becomes
        ' current.
        If TABELABindingSource.Count > 0 Then TABELABindingSource.MoveLast()
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        Dim strsql As String
        Dim nadzor As sifzgodovinaTAB

        ' This is a string comparison, so "04" returns here and "02" continues.
        If M_nivo > "03" Then Return
        If IsNothing(CYTEREN.ocngklog) Then Return
        strsql = ""
        ' With no current row, strsql stays empty and is still passed to sifzgodovinaTAB.
        If Not IsNothing(TABELABindingSource.Current) Then strsql = Fnc(TABELABindingSource.Current("stevdok"))
        nadzor = New sifzgodovinaTAB("WGK", CYTEREN.ocngklog, "virmani", "stevdok", "", "Številka računa", strsql, "")
        nadzor.Show()

    End Sub

End Class
