Imports System.Xml.Linq

''' <summary>The shared forms: report data, XML export, progress, change history, upgrades.</summary>
Public Class SharedFormsTests

    Private Shared ReadOnly Izpisi As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")

    <Fact>
    Public Sub Frmstatus_walks_every_row_and_stops_on_cancel()
        Dim t As New DataTable
        t.Columns.Add("oznaka")
        For Each o As String In {"001", "002", "003"}
            t.Rows.Add(o)
        Next
        vbmir.STAcancel = True
        Dim obiskani As New List(Of String)
        Using f As New Frmstatus(t)
            f.Show()
            ' Opening resets the cancel flag; the callers' loop then visits each row once.
            While Not f.EOF And Not vbmir.STAcancel
                obiskani.Add(f.RSBS.Current("oznaka"))
                f.movenext()
            End While
            Assert.Equal({"001", "002", "003"}, obiskani)
        End Using
        obiskani.Clear()
        Using f As New Frmstatus(t)
            f.Show()
            While Not f.EOF And Not vbmir.STAcancel
                obiskani.Add(f.RSBS.Current("oznaka"))
                f.ButtonPrekini.PerformClick()
                f.movenext()
            End While
            Assert.Equal({"001"}, obiskani)
        End Using
        Using f As New Frmstatus(t.Clone())
            Assert.True(f.EOF)
        End Using
    End Sub

    <Fact>
    Public Sub FrmOXML_writes_the_templates_rows_as_well_formed_xml()
        iniP = Izpisi
        Dim t As New DataTable
        t.Columns.Add("Tip", GetType(Integer))
        t.Columns.Add("maticna")
        For i As Integer = 1 To 28
            t.Columns.Add("A" & i.ToString("000"), GetType(Decimal))
        Next
        t.Rows.Add(1, "", 1234.5D)
        t.Rows.Add(2, "1234567", 10D, 20D)
        Dim pot As String = Path.GetTempFileName()
        Try
            Using f As New frmOXML
                f.Imeizpisa = "XML_obrazec1POD"
                f.Par = New Object(9) {}
                f.Par(8) = 3 : f.Par(9) = 2026
                f.Rs0 = New DataView(t)
                f.Zapisi(pot)
            End Using
            ' Per unit: only rows with a unit number, empty amounts left out.
            Dim x As XElement = XElement.Load(pot)
            Assert.Equal("2026", x.Element("Leto").Value)
            Dim enote = x.Elements("Enota").ToList()
            Assert.Single(enote)
            Assert.Equal("1234567", enote(0).Element("maticna").Value)
            Assert.Equal("20.00", enote(0).Element("A002").Value)
            Using f As New frmOXML
                f.Imeizpisa = "XML_obrazec1"
                f.Par = New Object(9) {}
                f.Rs0 = New DataView(t)
                f.Zapisi(pot)
            End Using
            ' Company totals: the first row only.
            x = XElement.Load(pot)
            Assert.Equal("1234.50", x.Element("Podatki").Element("A001").Value)
            Assert.Null(x.Element("Podatki").Element("A002"))
            Assert.Single(x.Elements("Podatki"))
        Finally
            File.Delete(pot)
        End Try
    End Sub

End Class
