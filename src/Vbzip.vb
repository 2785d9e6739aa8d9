Imports System.IO
Imports System.Data.OleDb
Imports ICSharpCode.SharpZipLib.Zip
''' <summary>
''' Upkeep of the databases: archive into a zip, compacting, the links of OD.MDB to the partner and
''' WIS tables (rows of msyslinks, read by the database layer on Open), and the maker's update
''' service, which cannot be reached from here.
''' </summary>
Module Vbzip
    ''' <summary>
    ''' Archives the database files behind the connections given (the log databases too, when the
    ''' caller passes them) into ARHIV_yyyyMMdd_HHmmss.zip in the working folder deldir. A connection
    ''' that is Nothing or has no file (SQL Server) is left out. With report True the user is told
    ''' where the archive is.
    ''' </summary>
    Public Sub arhiv(ByVal report As Boolean, ByVal ParamArray povezave() As Object)
        Dim zip As String = deldir & "ARHIV_" & Now.ToString("yyyyMMdd_HHmmss") & ".zip"
        SetHourglass()
        Try
            Using zs As New ZipOutputStream(File.Create(zip))
                For Each cn As Object In povezave
                    If cn Is Nothing Then Continue For
                    Dim pot As String = Datoteka(cn.ConnectionString)
                    If pot = "" OrElse Not File.Exists(pot) Then Continue For
                    zs.PutNextEntry(New ZipEntry(Path.GetFileName(pot)) With {.DateTime = File.GetLastWriteTime(pot)})
                    Using f As New FileStream(pot, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                        f.CopyTo(zs)
                    End Using
                Next
            End Using
            Setnormal()
            If report Then MsgBox("Arhiv je shranjen v datoteko " & zip, MsgBoxStyle.Information, "Arhiv")
        Catch ex As Exception
            Setnormal()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Arhiv")
        End Try
    End Sub

    ''' <summary>Database file of a connection string, with this system's path separators ("" for SQL Server).</summary>
    Private Function Datoteka(ByVal connString As String) As String
        If InStr(connString, "provider", CompareMethod.Text) = 0 Then Return ""
        Return izloci_pot(connString).Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Compacts the database of cn: closes it, runs VACUUM (SQL Server: rebuilds the indexes of
    ''' every table) on it and leaves it open or closed as it was.
    ''' </summary>
    Public Sub reindex(ByVal cn As Object)
        If cn Is Nothing Then Exit Sub
        Dim odprta As Boolean = (cn.State = ConnectionState.Open)
        SetHourglass()
        Try
            If odprta Then cn.Close()
            cn.Open()
            If TypeOf cn Is SqlClient.SqlConnection Then
                Call New SqlClient.SqlCommand("EXEC sp_MSforeachtable 'DBCC DBREINDEX (''?'')'", cn) With {.CommandTimeout = 0}.ExecuteNonQuery()
            Else
                Call New OleDbCommand("VACUUM", cn).ExecuteNonQuery()
            End If
            If Not odprta Then cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Reindeksiranje")
        Finally
            Setnormal()
        End Try
    End Sub

    '---------------------------------------------------------------- links of OD.MDB
    Private Sub PisiLink(ByVal pot As String, ByVal ime As String, ByVal link As String)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pot)
            cn.Open()
            Using cmd As New OleDbCommand("INSERT OR REPLACE INTO msyslinks (ime, pot) VALUES (@ime, @pot)", cn)
                cmd.Parameters.AddWithValue("@ime", ime)
                cmd.Parameters.AddWithValue("@pot", link)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function BeriLink(ByVal pot As String, ByVal ime As String) As String
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pot)
            cn.Open()
            Using cmd As New OleDbCommand("SELECT pot FROM msyslinks WHERE ime=@ime", cn)
                cmd.Parameters.AddWithValue("@ime", ime)
                Return Fnc(cmd.ExecuteScalar)
            End Using
        End Using
    End Function

    ''' <summary>Links table partner of the database at accessDbPath to linkText (";DATABASE=path").</summary>
    Public Sub wpcsetlink(ByVal accessDbPath As String, ByVal linkText As String)
        PisiLink(accessDbPath, "partner", linkText)
    End Sub

    ''' <summary>The link of table partner (";DATABASE=path"), "" when none.</summary>
    Public Function wpcGetlink(ByVal accessDbPath As String) As String
        Return BeriLink(accessDbPath, "partner")
    End Function

    ''' <summary>Links the WIS tables konti and nalogi of the database at accessDbPath to linkText.</summary>
    Public Sub WISsetlink(ByVal accessDbPath As String, ByVal linkText As String)
        PisiLink(accessDbPath, "konti", linkText)
        PisiLink(accessDbPath, "nalogi", linkText)
    End Sub

    ''' <summary>The link of the WIS tables (";DATABASE=path"), "" when none.</summary>
    Public Function WISGetlink(ByVal accessDbPath As String) As String
        Return BeriLink(accessDbPath, "nalogi")
    End Function

    '---------------------------------------------------------------- the maker's update service
    Private Const NiStreznika As String = "Posodobitve in registracija prek strežnika izdelovalca tu niso na voljo. Nič ni bilo poslano ali spremenjeno."

    ''' <summary>Start-up test of the maker's network service: none is reached, nothing happens.</summary>
    Public Sub tESTnw()
    End Sub

    ''' <summary>No update is looked for (the maker's packages cannot be had): False.</summary>
    Public Function TestPosodobitveLokalno() As Boolean
        Return False
    End Function

    ''' <summary>The key file would go to the maker's server: the user is told it cannot, nothing is sent.</summary>
    Public Sub posljiKeyFile(ByVal productName As String, ByVal key As String, ByVal flag As Boolean)
        MsgBox(NiStreznika, MsgBoxStyle.Information, productName)
    End Sub

    ''' <summary>An upgrade package of the maker is not applied: the user is told so, nothing changes.</summary>
    Public Sub programUpgradeINI(ByVal lastPackage As String, ByVal upgDbFolder As String, ByVal upgReportsFolder As String)
        MsgBox(NiStreznika & vbCrLf & "Paket " & lastPackage & " ni bil nameščen.", MsgBoxStyle.Information, "Posodobitev")
    End Sub
End Module
