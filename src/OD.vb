Imports System.Data.OleDb
Imports CYTELIO.WNDATA
Module OD
    ''' <summary>Working folder of the selected company (ends with a backslash).</summary>
    Public deldir As String
    ''' <summary>Name of the selected company.</summary>
    Public Nfirma As String
    ''' <summary>Selected company: 0 = ini section POTI, n = FIRMAn.</summary>
    Public m_izbrano As Integer
    ''' <summary>Ini section of the selected company.</summary>
    Public M_Se As String
    ''' <summary>The company is a sole proprietor (maticni.sp).</summary>
    Public Jesp As Boolean
    ''' <summary>Ledger connection string; cngkvini as read from the ini, before the folder is put in.</summary>
    Public cngk, cngkvini As String
    ''' <summary>
    ''' Looks up a payment type by sifra. rst receives the found row, and the result is the lookup
    ''' outcome as Boolean.
    ''' </summary>
    Public Function NajdivVP(ByRef rst As DataRow, ByVal pvp As String) As Object
        Return NajdivDR(ocnod, Sqlpar("select * from vp where sifra=@sifra", pvp), rst)
    End Function
    Public Function NajdivPRISP(ByRef rst As DataRow, ByVal pvp As String) As Object
        Return NajdivDR(ocnod, Sqlpar("SELECT *  FROM PRISP where  sifra=@sifra", pvp), rst)
    End Function
End Module
