''' <summary>
''' Writes keys through INIAccess into a temporary file and reads them back, checking that names
''' match regardless of case and that a missing key, section or file reads as an empty string.
''' </summary>
Public Class IniTests
    <Fact>
    Public Sub Getfromini_reads_written_key_and_empty_for_missing()
        Dim f As String = Path.Combine(Path.GetTempPath(), "initest_" & Guid.NewGuid.ToString("N") & ".ini")
        Try
            INIAccess.INIWrite(f, "POTI", "firma", "Podjetje d.o.o.")
            INIAccess.INIWrite(f, "PROGRAM", "IZBRANO", "2")
            ' The same section and key in other letter case replaces the first value instead of
            ' adding a second one.
            INIAccess.INIWrite(f, "poti", "FIRMA", "Drugo d.o.o.")
            Assert.Equal("Drugo d.o.o.", INIAccess.Getfromini("Poti", "firma", f))
            Assert.Equal("2", INIAccess.INIRead(f, "program", "izbrano"))
            Assert.Equal("", INIAccess.Getfromini("POTI", "manjka", f))
            Assert.Equal("", INIAccess.Getfromini("NI", "firma", f))
            Assert.Equal("", INIAccess.Getfromini("POTI", "firma", f & ".ni"))
        Finally
            File.Delete(f)
        End Try
    End Sub
End Class
