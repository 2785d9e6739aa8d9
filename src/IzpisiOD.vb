' Form of report tabs whose date controls, once validated, look up the matching row in the
' datumobr table and copy that row's stored dates into companion date controls. The lookup keeps
' the found row in rsobracun, which TabPageAjpes also relies on through napolni_ajpes. Selecting
' Placilninalogi embeds an izpis_virmanov form in PanelVirmani and enlarges this form to fit it.
' Leaving that tab disposes the embedded form and restores the size held in mesize.
' TabPageDohodnina fills Leto from the database on its first visit, and both it and Placilninalogi
' hide the shared button panel PanelGumbi.
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports VB = Microsoft.VisualBasic
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabIzpisi As System.Windows.Forms.TabControl
    Friend WithEvents PanelGumbi As System.Windows.Forms.Panel
    Friend WithEvents UCDatumizpl As UCdate
    Friend WithEvents UCDatumOd As UCdate
    Friend WithEvents UCdateReki As UCdate
    Friend WithEvents UCdateReko As UCdate
    Friend WithEvents UCdateRekp As UCdate
    Friend WithEvents UCdateVirmanP As UCdate
    Friend WithEvents UCdateBankeI As UCdate
    Friend WithEvents UCdateBankeO As UCdate
    Friend WithEvents Placilninalogi As System.Windows.Forms.TabPage
    Friend WithEvents PanelVirmani As System.Windows.Forms.Panel
    Friend WithEvents UCdatumiDPZ As UCdate
    Friend WithEvents UCdatumoDPZ As UCdate
    Friend WithEvents TabPageDohodnina As System.Windows.Forms.TabPage
    Friend WithEvents Leto As NumericTextbox
    Friend WithEvents UCdateAjpesO As UCdate

    ''' <summary>
    ''' Size this form is set back to when leaving Placilninalogi or TabPageDohodnina (both hide
    ''' PanelGumbi).
    ''' </summary>
    Private mesize As Drawing.Size
    ''' <summary>
    ''' Size of the embedded izpis_virmanov form, taken only when a new instance is created and then
    ''' reused for each later visit.
    ''' </summary>
    Private VIRMANISIZE As Drawing.Size
    Dim frmizpis_virmanov As izpis_virmanov
    ''' <summary>
    ''' While True, the next visit to TabPageDohodnina loads Leto from the database; the visit
    ''' clears it so the load happens once.
    ''' </summary>
    Private Prvicdoh As Boolean
    ''' <summary>
    ''' Returns False with the controls untouched when datumobr is not a date, because the function
    ''' value is never assigned then. On a match it fills datizpl from column datumi and datprisp
    ''' from column datump; otherwise it blanks whichever controls were passed. Nothing arguments
    ''' skip that control.
    ''' </summary>
    Private Function najdidatumizplacila(ByVal datumobr As Object, Optional ByRef datizpl As UCdate = Nothing, Optional ByRef datprisp As UCdate = Nothing) As Boolean
        If IsDate(datumobr) Then
            Dim sql As String = "Select * FROM datumobr where datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, datumobr)
            ' rsobracun is shared with the tab handler, which calls napolni_ajpes only when it is
            ' not Nothing.
            If WNDATA.NajdivDR(WNDATA.ocnod, sql, rsobracun) Then
                If Not IsNothing(datizpl) Then datizpl.Value = rsobracun.Item("datum" & "i")
                If Not IsNothing(datprisp) Then datprisp.Value = rsobracun.Item("datum" & "p")
                najdidatumizplacila = True
            Else
                If Not IsNothing(datizpl) Then datizpl.Value = Nothing
                If Not IsNothing(datprisp) Then datprisp.Value = Nothing
                najdidatumizplacila = False
            End If
        End If
    End Function

    Private Sub UCDatumOd_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCDatumOd.Validated
        najdidatumizplacila(UCDatumOd.Value, UCDatumizpl)
    End Sub
    Private Sub UCdateReko_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdateReko.Validated
        najdidatumizplacila(UCdateReko.Value, UCdateReki, UCdateRekp)
    End Sub
    Private Sub UCdateAjpeso_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdateAjpesO.Validated
        ' The AJPES fill runs only when a matching datumobr row was found.
        If najdidatumizplacila(UCdateAjpesO.Value, UCdateAjpesI) Then napolni_ajpes()
    End Sub
    Private Sub UCdateVirmano_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdateVirmano.Validated
        najdidatumizplacila(UCdateVirmano.Value, UCdateVirmani, UCdateVirmanP)
    End Sub
    Private pRVIC As Boolean
    Private rsobracun As DataRow
    Private Sub UCdatetemeljnicao_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdateTemeljnicao.Validated
        najdidatumizplacila(UCdateTemeljnicao.Value, Nothing, Nothing)
    End Sub
    Private Sub UCdateBankeo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdateBankeO.Validated
        najdidatumizplacila(UCdateBankeO.Value, UCdateBankeI)
    End Sub
    Private Sub UCdatumodpz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles UCdatumoDPZ.Validated
        najdidatumizplacila(UCdatumoDPZ.Value, UCdatumiDPZ)
    End Sub
    Private Sub ButtonNastavitve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNastavitve.Click
        Dim forma As New sifvnosnastavitev
        forma.Show()
    End Sub
    Private Sub TabIzpisi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabIzpisi.SelectedIndexChanged
        ' The embedded form replaces the button panel, so PanelGumbi is hidden while it is shown.
        If TabIzpisi.SelectedTab Is Placilninalogi Then
            PanelGumbi.Visible = False
            ' Created again after a previous visit disposed it; otherwise the existing instance is
            ' reused.
            If IsNothing(frmizpis_virmanov) OrElse frmizpis_virmanov.IsDisposed Then
                frmizpis_virmanov = New izpis_virmanov
                VIRMANISIZE = frmizpis_virmanov.Size
            End If
            ' The extra 100 in each direction leaves room around the embedded form for the tab
            ' strip and borders.
            Me.Width = VIRMANISIZE.Width + 100
            Me.Height = VIRMANISIZE.Height + 100
            ' TopLevel must be False before the form can be added as a child control; the next
            ' settings strip its window frame so it fills the panel.
            frmizpis_virmanov.TopLevel = False
            frmizpis_virmanov.ControlBox = False
            frmizpis_virmanov.ShowInTaskbar = False
            frmizpis_virmanov.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmizpis_virmanov.Dock = Windows.Forms.DockStyle.Fill
            PanelVirmani.Controls.Add(frmizpis_virmanov)
            frmizpis_virmanov.Show()
            frmizpis_virmanov.Focus()
            frmizpis_virmanov.DGTabela.Focus()
        Else
            ' A hidden PanelGumbi means the previous tab hid it, so any embedded form is released
            ' and the original size comes back.
            If Not PanelGumbi.Visible Then
                If Not IsNothing(frmizpis_virmanov) Then
                    frmizpis_virmanov.Dispose()
                    frmizpis_virmanov = Nothing
                End If
                Me.Size = mesize
                PanelGumbi.Visible = True
            End If
            If TabIzpisi.SelectedTab Is TabPageDohodnina Then
                PanelGumbi.Visible = False
                If Prvicdoh Then
                    Prvicdoh = False
                    Dim letos As Integer = 0
                    ' Takes the latest year that has a datumobr row in month 10; for example, with
                    ' such rows in two years the later year is used. Leto is left unchanged when
                    ' the query fails or returns no positive year.
                    If (WNDATA.Najdiv(WNDATA.ocnod, "Select max(year(datumo)) as leto FROM datumobr where month(datumo)=10", letos) AndAlso letos > 0) Then
                        Leto.Value = letos
                    End If
                End If
            Else
                PanelGumbi.Visible = True
            End If
            ' napolni_ajpes runs on entering TabPageAjpes only while pRVIC is set and a datumobr
            ' row has been found, then pRVIC is cleared so it does not repeat.
            If TabIzpisi.SelectedTab Is TabPageAjpes AndAlso pRVIC AndAlso Not IsNothing(rsobracun) Then
                napolni_ajpes()
                pRVIC = False
            End If
            ' Sends a Tab keystroke so focus moves to the next control on the newly shown tab.
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub nastavitveprenosaGK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nastavitveprenosaGK.Click
        Dim forma As sifdeftem = New CYTELIO.sifdeftem
        forma.Show()
    End Sub
End Class
