' An employee's own lists, opened from the list of employees (sifzaposleni) for the chosen
' employee, each on the shared form sifTabela: only that employee's rows, new rows get his code.
Public Class sifdelproc
    Inherits sifTabela
    Public Sub New(ByVal oznaka As String)
        MyBase.New("OD", "delproc", "kljuc", "vp", "Dodatki delavca", "delavec", oznaka)
    End Sub
End Class
Public Class sifodtegdel
    Inherits sifTabela
    Public Sub New(ByVal oznaka As String)
        MyBase.New("OD", "odtegdel", "kljuc", "sifra", "Odtegljaji in posojila delavca", "delavec", oznaka)
    End Sub
End Class
Public Class sifvzdrzevani
    Inherits sifTabela
    Public Sub New(ByVal oznaka As String)
        MyBase.New("OD", "vzdrzevani", "kljuc", "priimek", "Vzdrževani družinski člani", "delavec", oznaka)
    End Sub
End Class
