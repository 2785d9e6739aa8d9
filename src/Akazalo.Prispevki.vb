' Seeds contribution code rows needed for minimum-wage handling when Button9 is clicked.
' ponastavi_prispevke_od_min checks the prisp and sk_prisp tables with CYTEREN.Najdiv on the ocnod
' connection. It calls CYTEREN.INSERTDR only where a check finds no row, so clicking again adds
' nothing already checked. The form also has a first-show flag and a case-insensitive name
' comparer for micls items.
Imports CYTEREN = CYTELIO.WNDATA
Partial Public Class Akazalo
    Inherits System.Windows.Forms.Form

    Private PRvic As Boolean

    ''' <summary>
    ''' Each insert is guarded by a Najdiv query on the same key. The column and value arrays passed
    ''' to INSERTDR are paired by position, so both must keep the same order and length.
    ''' </summary>
    Private Sub ponastavi_prispevke_od_min()
        'če je potrebno, dodamo sifro 14-prispevki od minimalne plače
        If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from prisp where sifra='14'") Then
            CYTEREN.INSERTDR(CYTEREN.ocnod, "prisp", New String() {"sifra", "naziv", "ziro", "procent", "tip", "ben", "model", "sklic"}, New Object() {"14", "Zdravstvo od raz.do min.plače", "01100-8883000073", 6.36, "2", "N", "19", "45004"})
        End If

        'če je potrebno, dodamo sifro 05-prispevki od min place
        If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='07' and sifra_p='05'") Then
            ' The three pairs under sifra 07 are written together only when none of 05, 09 and 14
            ' exists. If any one is already present, none of the three is added.
            If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='07' and sifra_p='09'") Then
                If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='07' and sifra_p='14'") Then
                    CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"07", "05", "D"})
                    CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"07", "09", "D"})
                    CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"07", "14", "D"})
                End If
            End If
        End If
        'če je potrebno, dodamo sifro 03-prispevki od z minimalne plače
        If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='07' and sifra_p='03'") Then
            ' The same all-or-nothing rule applies to the 03 and 07 pairs under sifra 07.
            If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='07' and sifra_p='07'") Then
                CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"07", "03", "D"})
                CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"07", "07", "D"})
            End If
        End If

        'če je potrebno, dodamo sifro 03-prispevki od razlike do minimalne plače
        If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='03' and sifra_p='03'") Then
            ' Both pairs are added under sifra 03 only when neither exists yet.
            If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='03' and sifra_p='07'") Then
                CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"03", "03", "D"})
                CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"03", "07", "D"})
            End If
        End If
        'če je potrebno, dodamo sifro 03-prispevki od razlike do minimalne plače, u delu za zaposlovanje
        If Not CYTEREN.Najdiv(CYTEREN.ocnod, "select sifra from sk_prisp where sifra='03' and sifra_p='09'") Then
            ' Unlike the groups above, this pair is checked and added on its own.
            CYTEREN.INSERTDR(CYTEREN.ocnod, "sk_prisp", New String() {"sifra", "sifra_p", "placan"}, New Object() {"03", "09", "D"})
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ponastavi_prispevke_od_min()
    End Sub

    Private Sub Akazalo_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If PRvic = True Then
            PRvic = False
        End If
    End Sub

    ''' <summary>Company menu order for [Program] SORT=DA: by name, without regard to case.</summary>
    Private Function sortmi(ByVal a As micls, ByVal b As micls) As Integer
        ' The Object name is compared as text, ignoring case, so "abc" against "ABD" gives -1 and
        ' "Abc" against "abc" gives 0.
        Return StrComp(a.name, b.name, CompareMethod.Text)
    End Function

    ''' <summary>
    ''' Pairs an integer with a name. sortmi orders instances by name alone, so i plays no part in
    ''' sorting.
    ''' </summary>
    Public Class micls
        Public i As Integer
        Public name As Object
    End Class

End Class
