Imports System.Data.OleDb

Public Class OleDbStubTests
    <Fact>
    Public Sub Probe()
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=/tmp/x.mdb")
        Assert.Equal("/tmp/x.mdb", cn.DataSource)
    End Sub
End Class
