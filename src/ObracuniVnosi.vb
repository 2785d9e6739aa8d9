' Forms opened from OBRACUNI that only edit one table of the chosen period, each on the shared
' form sifTabela: database, table, key, name column, title and the period's column and date.

''' <summary>Hours and payments of each employee for the period (prometvp).</summary>
Public Class Vnosur
    Inherits sifTabela
    Protected obracun As DataRowView

    Public Sub New(ByVal pobracun As DataRowView, ByVal powner As OBRACUNI)
        Me.New(pobracun, "Vnos ur in plačil")
        Owner = powner
    End Sub
    Protected Sub New(ByVal pobracun As DataRowView, ByVal naslov As String)
        MyBase.New("OD", "prometvp", "kljuc", "delavec", naslov, "datumo", pobracun("datumo"))
        obracun = pobracun
        DodajGumb("Prenos ur iz delovnih nalogov", AddressOf Prenosur_Click)
    End Sub

    Private Sub Vnosur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TypeOf TABELABindingSource.DataSource Is DataTable Then
            AddHandler CType(TABELABindingSource.DataSource, DataTable).ColumnChanged, AddressOf Tabela_ColumnChanged
        End If
    End Sub

    ' A new pay type brings its percentage, without which the calculation pays nothing for hours.
    Private Sub Tabela_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        Dim procent As Decimal = 0
        If e.Column.ColumnName.ToLower = "vp" AndAlso vbmir.Fn(e.Row("procent")) = 0 AndAlso WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select procent from vp where sifra=@sifra", e.ProposedValue), procent) Then
            e.Row("procent") = procent
        End If
    End Sub

    Private Sub Prenosur_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim prenos As New VprenosProure("Provider=Microsoft.Jet.OLEDB.4.0;Data source=WPC.MDB", CDate(obracun("datumo")), vbmir.Fnc(obracun("opis")))
        prenos.ShowDialog()
        odpriDS()
    End Sub
End Class

''' <summary>Hours and payments for the period in the public sector (norm hours and workplaces).</summary>
Public Class vnosurJU
    Inherits Vnosur
    Public Sub New(ByVal pobracun As DataRowView)
        MyBase.New(pobracun, "Vnos ur in plačil - javni sektor")
    End Sub
End Class

''' <summary>Income-tax corrections of the period: its tax and contribution lines (prometp).</summary>
Public Class sifpopravekdoh
    Inherits sifTabela
    Public Sub New(ByVal datumo As Date, ByVal tip As String)
        MyBase.New("OD", "prometp", "delavec", "sifra", "Popravek dohodnine", "datumo", datumo)
        tipobracuna = tip
    End Sub
    Private tipobracuna As String
    Private Sub sifpopravekdoh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TypeOf TABELABindingSource.DataSource Is DataTable Then
            With CType(TABELABindingSource.DataSource, DataTable).Columns
                .Item("sifra").DefaultValue = "99"
                .Item("tip").DefaultValue = "5"
                .Item("status").DefaultValue = "O"
                .Item("tipobracuna").DefaultValue = tipobracuna
            End With
        End If
    End Sub
End Class

''' <summary>The period's allowance entries (prometd).</summary>
Public Class sifprometa
    Inherits sifTabela
    Public Sub New(ByVal datumo As Date)
        MyBase.New("OD", "prometd", "delavec", "sifra", "Dodatki obračuna", "datumo", datumo)
    End Sub
End Class

''' <summary>Review of the supplementary pension insurance of the period (odpp).</summary>
Public Class Sifpokpregled
    Inherits sifTabela
    Public Sub New(ByVal datumo As Date)
        MyBase.New("OD", "odpp", "delavec", "placnik", "Pregled dodatnega pokojninskega zavarovanja", "datum", datumo)
    End Sub
End Class
