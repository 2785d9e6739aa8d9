Imports System.Data.OleDb
Imports CYTELIO.CRM
Module OD
    ''' <summary>
    ''' Looks up a payment type by sifra. rst receives the found row, and the result is the lookup
    ''' outcome as Boolean.
    ''' </summary>
    Public Function NajdivVP(ByRef rst As DataRow, ByVal pvp As String) As Object
        Return CBool(NajdivDR(ocnod, Sqlpar("select * from vp where sifra=@sifra", pvp), rst))
    End Function
    Public Function NajdivPRISP(ByRef rst As DataRow, ByVal pvp As String) As Object
        Return CBool(NajdivDR(ocnod, Sqlpar("SELECT *  FROM PRISP where  sifra=@sifra", pvp), rst))
    End Function
End Module
