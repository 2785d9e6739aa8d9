' The code lists that only edit one table, each on the shared form sifTabela: database, table,
' key, name column and title.
Public Class sifpartner
    Inherits sifTabela
    Public Sub New()
        MyBase.New("PART", "partner", "idepa", "naziv", "Poslovni partnerji")
    End Sub
    ''' <summary>Goes to the partner with this code; an empty code opens a new partner.</summary>
    Public Sub Pokazipart(ByVal idepa As String)
        ' Works only after the form has loaded, since odpriDS gives the binding source its data
        ' then. An empty code adds a row through DodajVrstico.
        If idepa = "" Then
            DodajVrstico(TABELABindingSource)
        Else
            ' Find searches the key column of the rows shown and gives -1 when no partner has the
            ' code.
            TABELABindingSource.Position = TABELABindingSource.Find("idepa", idepa)
        End If
    End Sub
End Class
Public Class sifpartskup
    Inherits sifTabela
    Public Sub New()
        MyBase.New("PART", "partskup", "skup", "stevilci", "Skupine partnerjev")
    End Sub
End Class
Public Class sifposta
    Inherits sifTabela
    Public Sub New()
        MyBase.New("PART", "kraji", "posta", "kraj", "Pošte")
    End Sub
End Class
Public Class sifbanke
    Inherits sifTabela
    Public Sub New()
        MyBase.New("PART", "banke", "sifra", "naziv", "Banke")
    End Sub
End Class
Public Class Sifstrm
    Inherits sifTabela
    Public Sub New()
        ' The cost centres are the rows of table nalogi, keyed by nalog.
        MyBase.New("WIS", "nalogi", "nalog", "opis", "Stroškovna mesta")
    End Sub
End Class
Public Class sifKONTI
    Inherits sifTabela
    Public Sub New()
        MyBase.New("WIS", "konti", "konto", "naziv", "Konti")
    End Sub
End Class
Public Class sifdelovnamesta
    Inherits sifTabela
    Public Sub New()
        MyBase.New("WIS", "prodm", "dm", "opis", "Delovna mesta")
    End Sub
End Class
Public Class Vmaticni
    Inherits sifTabela
    Public Sub New()
        ' This is the same WIS table whose stmedija column updatestevec is given when payment
        ' order files are numbered.
        MyBase.New("WIS", "maticni", "idepa", "naziv", "Matični podatki podjetja")
    End Sub
End Class
Public Class Sifuporabniki
    Inherits sifTabela
    Public Sub New(ByVal program As String)
        ' Shows only the users whose tip holds the program passed in, gives new users that value
        ' and adds it to the title. Key and name column are both uporabnik.
        MyBase.New("WIS", "uporabniki", "uporabnik", "uporabnik", "Uporabniki programa", "tip", program)
    End Sub
End Class
Public Class sifKodenamena
    Inherits sifTabela
    Public Sub New()
        MyBase.New("GK", "kodenamena", "koda", "opis", "Kode namena")
    End Sub
End Class
Public Class sifobcine
    Inherits sifTabela
    Public Sub New()
        ' cn and cnlog have no Case for OD, so these forms reach ocnod and ocnODlog through Case
        ' Else.
        MyBase.New("OD", "obcine", "sifra", "ime_obcine", "Občine")
    End Sub
End Class
Public Class sifdrzave
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "drzave", "sifra", "ime_drzave", "Države")
    End Sub
End Class
Public Class sifdavcne
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "davcne", "sifra", "naziv", "Davčni uradi")
    End Sub
End Class
Public Class sifodtegljaji
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "odteg", "sifra", "oznaka", "Vrste odtegljajev")
    End Sub
End Class
Public Class sifdeftem
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "deftem", "sifra", "opis", "Nastavitve temeljnice")
    End Sub
End Class
Public Class sifenote
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "enote", "sifra", "naziv", "Enote")
    End Sub
End Class
Public Class sifpokrazredi
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "pokrazredi", "sifra", "opis", "Razredi dodatnega pokojninskega zavarovanja")
    End Sub
End Class
Public Class sifpokskupni
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "odpk", "sifra", "opisnipodatek", "Skupni podatki pokojninskega zavarovanja")
    End Sub
End Class
Public Class sifskupineprisp
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "skupineprisp", "sifra", "naziv", "Skupine prispevkov")
        ' Called after MyBase.New, whose InitializeComponent made the navigator the button goes
        ' into.
        DodajGumb("Prispevki skupine", AddressOf Odpri)
    End Sub
    Private Sub Odpri(ByVal sender As Object, ByVal e As EventArgs)
        ' Izbrana gives the current row's key, or empty when there is no row, and then nothing
        ' opens. Otherwise sifskprisp gets the group code.
        If Izbrana() <> "" Then vbmir.ShowForm(New sifskprisp(Izbrana()), False, FormWindowState.Normal)
    End Sub
End Class
Public Class sifosnove
    Inherits sifTabela
    Public Sub New()
        MyBase.New("OD", "osnove", "sifra", "naziv", "Osnove")
        DodajGumb("Vsebina osnove", AddressOf Odpri)
    End Sub
    Private Sub Odpri(ByVal sender As Object, ByVal e As EventArgs)
        ' As for the groups, sifosnvsebina gets the code of the current basis, and nothing opens
        ' without one.
        If Izbrana() <> "" Then vbmir.ShowForm(New sifosnvsebina(Izbrana()), False, FormWindowState.Normal)
    End Sub
End Class
