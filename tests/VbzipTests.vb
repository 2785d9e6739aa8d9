Imports ICSharpCode.SharpZipLib.Zip
Public Class VbzipTests
    ''' <summary>
    ''' Copies a database from the ODMDB folder beside the test binaries into the given folder and
    ''' returns the copy's path.
    ''' </summary>
    Private Shared Function Kopija(ByVal ime As String, ByVal mapa As String) As String
        Dim f As String = Path.Combine(mapa, ime)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", ime), f)
        Return f
    End Function

    <Fact>
    Public Sub arhiv_zips_the_databases_into_deldir()
        Dim mapa As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, "vbzip_" & Guid.NewGuid.ToString("N"))).FullName
        Try
            Dim cnod As Object = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Kopija("OD.MDB", mapa))
            Dim cnpart As Object = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Kopija("PARTNER.MDB", mapa))
            ' arhiv writes its ARHIV_ zip into OD.deldir, given here with the trailing separator;
            ' exactly one zip is expected, holding OD.MDB at its full size and PARTNER.MDB.
            OD.deldir = mapa & Path.DirectorySeparatorChar
            Vbzip.arhiv(False, cnod, cnpart, Nothing)
            Dim zipi() As String = Directory.GetFiles(mapa, "ARHIV_*.zip")
            Assert.Single(zipi)
            Using z As New ZipFile(zipi(0))
                Assert.Equal(New FileInfo(Path.Combine(mapa, "OD.MDB")).Length, z.GetEntry("OD.MDB").Size)
                Assert.NotNull(z.GetEntry("PARTNER.MDB"))
            End Using
        Finally
            ' Deleting the folder removes the copies and the zip together.
            Directory.Delete(mapa, True)
        End Try
    End Sub

    <Fact>
    Public Sub link_of_partner_and_WIS_set_and_read_back()
        Dim mapa As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, "vbzip_" & Guid.NewGuid.ToString("N"))).FullName
        Try
            Dim od As String = Kopija("OD.MDB", mapa)
            ' The link strings are stored in the copy of OD.MDB and read back unchanged by the
            ' matching Get functions; the PARTNER.MDB and WISSIF.MDB they name are not copied into
            ' the folder.
            Vbzip.wpcsetlink(od, ";DATABASE=" & mapa & "\PARTNER.MDB")
            Vbzip.WISsetlink(od, ";DATABASE=" & mapa & "\WISSIF.MDB")
            Assert.Equal(";DATABASE=" & mapa & "\PARTNER.MDB", Vbzip.wpcGetlink(od))
            Assert.Equal(";DATABASE=" & mapa & "\WISSIF.MDB", Vbzip.WISGetlink(od))
        Finally
            Directory.Delete(mapa, True)
        End Try
    End Sub
End Class
