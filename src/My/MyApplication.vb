' At startup, chooses the settings file, builds a program-folder path and a per-user path for
' settings, and loads the working directory, company and selected value into shared fields before
' other code runs.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim p_program, inifile, inifilparameter As String
            p_program = "POTI"
            inifile = "OD.INI"
            M_PROGRAM = "OD"
            If My.Application.CommandLineArgs.Count > 0 Then
                inifilparameter = My.Application.CommandLineArgs.Item(0)
                ' The match ignores case, so an argument such as "firm2.INI" replaces the default
                ' file name.
                If InStr(inifilparameter, ".ini", CompareMethod.Text) > 0 Then
                    inifile = inifilparameter
                End If
            End If
            INIF = System.Windows.Forms.Application.StartupPath & "\" & inifile
            inifw = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\LWN" & M_PROGRAM & ".INI"
            deldir = Getfromini("poti", "Delovni imenik", INIF)
            ' With no directory configured, the folder that holds the settings file is used
            ' instead.
            If deldir = "" Then deldir = StripFileName(INIF) & "\"

            inifilparameter = Getfromini("Program", "IniFile", inifw)
            inifilparameter = Getfromini("Program", "firma", INIF)
            Nfirma = inifilparameter
            ' Val turns a missing or empty entry into 0.
            m_izbrano = CInt(Val(Getfromini("PROGRAM", "IZBRANO", INIF)))
        End Sub

    End Class
End Namespace
