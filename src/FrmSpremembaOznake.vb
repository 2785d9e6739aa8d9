''' <summary>
''' Lets the user replace an employee's code with a new one throughout the database. The constructor
''' shows the current code in OznakaStara. The button handler checks both boxes and looks up both
''' codes in sifzaposleni before calling zamenjaj_sifro. zamenjaj_sifro rewrites the code in fifteen
''' tables under one transaction. OznakaNova's Validating handler warns and cancels when the typed
''' code already exists.
''' </summary>
Public Class FrmSpremembaOznake

    ''' <summary>
    ''' The old code is set after InitializeComponent because before that call the designer field
    ''' OznakaStara is still Nothing.
    ''' </summary>
    Public Sub New(ByVal Poznaka As String)

        ' This call is required by Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        OznakaStara.SetText = Poznaka
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each box must sort above a single space, so an empty box ("" > " " is False) skips the
        ' change.
        If OznakaStara.Text > " " AndAlso OznakaNova.Text > " " Then
            ' From this button the change runs only when the old code is found in sifzaposleni and
            ' the new one is not, so one employee's code is not merged into another's.
            If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("Select Oznaka  from sifzaposleni where oznaka=@oznaka", OznakaStara.Text)) _
                AndAlso Not WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("Select Oznaka  from sifzaposleni where oznaka=@oznaka", OznakaNova.Text)) Then
                zamenjaj_sifro(OznakaStara.Text, OznakaNova.Text)
            End If
        End If
        ' The form goes to Zapri whether or not the change ran, but an exception from
        ' zamenjaj_sifro leaves this line unreached.
        Zapri(Me)
    End Sub
    Public Sub zamenjaj_sifro(ByVal stara As String, ByVal nova As String)
        ' Doubling each apostrophe keeps the value inside its quoted SQL literal, so O'Neil
        ' becomes O''Neil.
        stara = Replace(stara, "'", "''")
        nova = Replace(nova, "'", "''")
        ' The fifteen updates share one transaction: the code changes in every table or in none.
        Dim tr As Object = WNDATA.BeginTrans(WNDATA.ocnod)
        Try
            WNDATA.CNexecute(WNDATA.ocnod, "update delproc set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update dohodnina set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update drugistroski set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update odpp set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update odtegdel set delavec='" & nova & "' where delavec='" & stara & "'")
            ' In prisotnost the employee is held in column oznaka rather than delavec.
            WNDATA.CNexecute(WNDATA.ocnod, "update prisotnost set oznaka='" & nova & "' where oznaka='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update prometd set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update prometo set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update prometp set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update prometvp set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update rek2 set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update rek2promet set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update strmdel set delavec='" & nova & "' where delavec='" & stara & "'")
            WNDATA.CNexecute(WNDATA.ocnod, "update vzdrzevani set delavec='" & nova & "' where delavec='" & stara & "'")
            ' The employee's own row in sifzaposleni is renamed after all the tables that refer to
            ' it.
            WNDATA.CNexecute(WNDATA.ocnod, "update sifzaposleni set oznaka='" & nova & "' where oznaka='" & stara & "'")
            WNDATA.CommitTrans(tr)
        Catch
            ' Any failing update undoes the earlier ones, and the same exception then passes on to
            ' the caller.
            WNDATA.RollbackTrans(tr)
            Throw
        End Try


    End Sub

    Private Sub FrmSpremembaOznake_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler OznakaNova.KeyDown, AddressOf vbmir.Enter_KeyDown
    End Sub

    Private Sub OznakaNova_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OznakaNova.Validating
        If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("Select Oznaka  from sifzaposleni where oznaka=@oznaka", OznakaNova.Text)) Then
            MsgBox("Vnešena šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
            ' Cancelling keeps focus in OznakaNova until a code that is not yet used is entered.
            e.Cancel = True
        End If
    End Sub
End Class
