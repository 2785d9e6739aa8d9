Public Class ControlsTests

    ' A form with the controls, shown on the test thread.
    Private Shared Function Obrazec(ParamArray kontrole() As Control) As Form
        Dim f As New Form
        Dim y As Integer = 0
        For Each k In kontrole
            k.Top = y : y += 30
            f.Controls.Add(k)
        Next
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Typing into the control's text box and leaving it.
    Private Shared Function Vnesi(c As Control, t As String) As Boolean
        c.Controls(0).Text = t
        Return c.FindForm.ValidateChildren()
    End Function

    <Fact>
    Public Sub UCdate_is_empty_or_a_date_in_range()
        Dim d As New UCdate
        Dim f = Obrazec(d, New TextBox)
        Try
            Assert.Null(d.Value)
            Assert.Equal("", d.Text)
            Assert.True(Vnesi(d, "1.3.2024"))
            Assert.Equal(New Date(2024, 3, 1), d.Value)
            Assert.Equal("01.03.2024", d.Text)
            Assert.False(Vnesi(d, "1.3.1800"))
            Assert.False(Vnesi(d, "ni datum"))
            Assert.True(Vnesi(d, ""))
            Assert.Null(d.Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NumericTextbox_reads_slovenian_numbers()
        Dim n As New NumericTextbox
        Dim f = Obrazec(n, New TextBox)
        Try
            n.Text = "1.234,56"
            Assert.True(f.ValidateChildren())
            Assert.Equal(1234.56D, n.Value)
            Assert.Equal("1.234,56", n.Text)
            n.Text = "12a"
            Assert.False(f.ValidateChildren())
            Assert.Equal(1234.56D, n.Value)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
