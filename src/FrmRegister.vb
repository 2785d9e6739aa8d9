''' <summary>
''' Registration of the program: the serial number and the registration code that the maker issues
''' are kept in the user's ini (inifw, [WN2000] &lt;product&gt;SS / RS); vbmir.registriraj judges
''' them. No code is made here.
''' </summary>
Public Class FrmRegister
    Private Sub FrmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Serijska.Text = INIAccess.INIRead(INIAccess.inifw, "WN2000", Application.ProductName & "SS")
        Koda.Text = INIAccess.INIRead(INIAccess.inifw, "WN2000", Application.ProductName & "RS")
    End Sub
    Private Sub GumbRegistriraj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbRegistriraj.Click
        INIAccess.INIWrite(INIAccess.inifw, "WN2000", Application.ProductName & "SS", Serijska.Text.Trim)
        INIAccess.INIWrite(INIAccess.inifw, "WN2000", Application.ProductName & "RS", Koda.Text.Trim)
        If vbmir.registriraj(True) = 0 Then
            MsgBox("Registracijska koda ni veljavna. Program ni registriran.", MsgBoxStyle.Exclamation, "Registracija")
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
End Class
