' Signs the Windows user into the program at startup, logs the entry, handles the product key and
' update-timer settings in the INI file, and opens a newly shipped readme once. Load first fills
' the company menu and opens the database. It then shows either the login or the registration
' dialog, depending on whether users exist for this program type. Closing writes the exit log
' before calling ZapriCN. Nastavimenu builds the company menu from numbered INI sections and
' checks the entry matching m_izbrano.
Imports System.IO

Partial Public Class Akazalo

    Inherits System.Windows.Forms.Form

    Friend WithEvents GBpartlink As System.Windows.Forms.GroupBox
    Friend WithEvents LPartlink As System.Windows.Forms.Label
    Friend WithEvents GumbPartponastavi As System.Windows.Forms.Button
    Friend WithEvents GumbpartShrani As System.Windows.Forms.Button
    Friend WithEvents PartLink As System.Windows.Forms.TextBox
    Friend WithEvents chkArhivLog As System.Windows.Forms.CheckBox
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button9 As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the product key read from the INI file in Load, or the key produced by GetKey and
    ''' written back when none was stored.
    ''' </summary>
    Private WNkey As String

    Private Sub Akazalo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        pisi_ulog_izstop()
        ZapriCN()
    End Sub

    Private Sub Akazalo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        WNDATA.M_username = vbmir.GetUserName()
        vbmir.m_userlog = WNDATA.M_username
        vbmir.Ulogkljuc = 0
        Nastavimenu()
        Odpribaze(True)
        If vbmir.JEjavnauprava Then ButtonDPZrazredi.Visible = True Else ButtonDPZrazredi.Visible = False

        If WNDATA.Najdiv(WNDATA.ocnwis, "select uporabnik,geslo from uporabniki where tip='" & vbmir.M_PROGRAM & "' ") Then

            frmLogin.ShowDialog()
            If vbmir.m_userlog = WNDATA.M_username Then
            Else
                vbmir.m_userlog = vbmir.m_userlog & "\" & WNDATA.M_username
            End If
        Else
            WNDATA.MUporabnik = vbmir.GetUserName()
            If vbmir.registriraj(True) = 0 Then
                FrmRegister.ShowDialog()
            End If

        End If
        pisi_ulog_vstop()
        WNkey = INIAccess.INIRead(INIAccess.inifw, "WN2000", Application.ProductName & "key")
        ' String comparison: an empty or missing key fails this test and falls to the Else branch.
        If WNkey > " " Then
            Dim datx As String
            Dim WNFP As String
            WNFP = INIAccess.INIRead(INIAccess.inifw, "WN2000", "DatumUpgTest")
            datx = INIAccess.INIRead(INIAccess.inifw, "WN2000", "FTPTEST")
            ' A negative FTPTEST selects RBftp0 and never enables Timer1. With zero, Timer1 is
            ' enabled once per day, because DatumUpgTest is overwritten with today's date. A
            ' positive value, e.g. 30, enables it only when the stored date is unparseable or
            ' falls in another month.
            If Val(datx) >= 0 Then
                If Val(datx) = 0 And WNFP <> Today.ToShortDateString Then
                    INIAccess.INIWrite(INIAccess.inifw, "WN2000", "DatumUpgTest", Today.ToShortDateString)
                    Timer1.Enabled = True
                Else
                    If Not IsDate(WNFP) OrElse Month(DateValue(WNFP)) <> Month(Today) Then
                        INIAccess.INIWrite(INIAccess.inifw, "WN2000", "DatumUpgTest", Today.ToShortDateString)
                        Timer1.Enabled = True
                    End If
                End If

                If Val(datx) = 0 Then
                    RBftp1.Checked = True
                Else
                    Rbftp30.Checked = True
                End If
            Else
                RBftp0.Checked = True
            End If
        Else
            ' The derived key is saved so the next start takes the key-present branch.
            Dim SV As String
            SV = INIAccess.INIRead(INIAccess.inifw, "WN2000", Application.ProductName & "SS")
            WNkey = vbmir.GetKey(SV)
            INIAccess.INIWrite(INIAccess.inifw, "WN2000", Application.ProductName & "key", WNkey)
        End If

        Vbzip.tESTnw()

        ' Renaming the readme with a yyyyMMddHHmmss suffix means it opens once per shipped copy.
        ' Any move or launch error is swallowed so loading continues.
        Try

            Dim WNReadME As String
            Dim WNstartupPath As String
            WNstartupPath = Application.StartupPath & "\"
            WNReadME = WNstartupPath & Application.ProductName & "_Readme.pdf"

            If IO.File.Exists(WNReadME) Then
                Dim novi As String
                novi = WNReadME.Replace(".pdf", "_" & Format(Now(), "yyyyMMddHHmmss") + ".pdf")
                IO.File.Move(WNReadME, novi)
                Dim myProcess As Process = New Process()
                With myProcess
                    .StartInfo.UseShellExecute = True
                    .StartInfo.FileName = novi
                    .Start()
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' AMenuItem0 gets the POTI company name. FIRMA1 to FIRMA100 each add one item, with Tag set to
    ''' the section number for AMenuItem_Click. Every call adds another Click handler to AMenuItem0.
    ''' </summary>
    Public Sub Nastavimenu()

        Dim i As Integer
        Dim ime As String
        Dim sort As String

        ime = INIAccess.Getfromini("POTI", "firma", INIAccess.INIF)
        sort = INIAccess.Getfromini("Program", "SORT", INIAccess.INIF)
        ' The default item is filled when a name exists, or when SORT is missing even if the name
        ' is blank.
        If ime > " " OrElse sort = "" Then
            AMenuItem0.Text = ime
            AddHandler AMenuItem0.Click, AddressOf AMenuItem_Click
            If m_izbrano = 0 Then AMenuItem0.Checked = True
        End If

        If sort.ToUpper = "DA" Then
            Dim LL As List(Of micls)
            Dim P As micls
            Dim PP As micls
            LL = New List(Of micls)
            ' Blank sections are skipped, so the numbering may have gaps, and each item keeps its
            ' original section number.
            For i = 1 To 100
                ime = INIAccess.Getfromini("FIRMA" & i, "firma", INIAccess.INIF)
                If ime > " " Then
                    P = New micls
                    P.i = i
                    P.name = ime
                    LL.Add(P)
                End If
            Next

            ' Only the display order changes; Name and Tag still carry the original number.
            LL.Sort(AddressOf sortmi)

            For Each PP In LL
                Dim AMI As New ToolStripMenuItem
                AMI.Name = "AmenuItem" & PP.i
                AMI.Text = PP.name
                AMI.Tag = PP.i
                AddHandler AMI.Click, AddressOf AMenuItem_Click
                If m_izbrano = PP.i Then AMI.Checked = True
                AMenu.DropDownItems.Add(AMI)
            Next

        Else

            For i = 1 To 100
                ime = INIAccess.Getfromini("FIRMA" & i, "firma", INIAccess.INIF)
                If ime > " " Then
                    Dim AMI As New ToolStripMenuItem
                    AMI.Name = "AmenuItem" & i
                    AMI.Text = ime
                    AMI.Tag = i
                    AddHandler AMI.Click, AddressOf AMenuItem_Click
                    If m_izbrano = i Then AMI.Checked = True
                    AMenu.DropDownItems.Add(AMI)
                End If
            Next

        End If

    End Sub

End Class
