Public Class WndataTests
    <Fact>
    Public Sub sqlDatevalue_writes_the_date_in_the_dialect_of_the_connection()
        Dim d As New Date(2024, 5, 31, 13, 45, 0)
        Assert.Equal("'20240531'", WNDATA.sqlDatevalue(New SqlClient.SqlConnection("Data Source=srv;Initial Catalog=PLACE"), d))
    End Sub
End Class
