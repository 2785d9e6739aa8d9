''' <summary>
''' A temporary folder with copies of the built databases (ODMDB beside the tests); the chosen ones
''' are set on their WNDATA connections (opened now with odpri). Dispose disposes the open forms
''' (with zapriOkna), closes the connections, sets the globals back to Nothing and deletes the folder.
''' </summary>
Public MustInherit Class Baze
    Implements IDisposable

    Protected ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "baze_" & Guid.NewGuid.ToString("N"))
    Private Shared ReadOnly Globalne As New Dictionary(Of String, String) From {
        {"OD.MDB", "ocnod"}, {"OD_log.mdb", "ocnODlog"}, {"PARTNER.MDB", "ocnPART"}, {"PARTNER_log.mdb", "ocnPARTlog"},
        {"WISSIF.MDB", "ocnwis"}, {"WISSIF_log.mdb", "ocnWISlog"}, {"gk.MDB", "ocngk"}, {"gk_log.mdb", "ocngklog"}}
    Private ReadOnly postavljene As New List(Of Reflection.FieldInfo)
    Protected zapriOkna As Boolean

    Protected Sub New(ByVal odpri As Boolean, ByVal ParamArray baze() As String)
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB"))
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        For Each b As String In baze
            Dim cn As Object = Povezava(b)
            If odpri Then cn.Open()
            Dim polje = GetType(WNDATA).GetField(Globalne(b))
            polje.SetValue(Nothing, cn)
            postavljene.Add(polje)
        Next
    End Sub

    ''' <summary>A connection (not opened) on the copy of the database in the folder.</summary>
    Protected Function Povezava(ByVal baza As String) As Object
        Return OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, baza))
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        If zapriOkna Then
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                f.Dispose()
            Next
        End If
        For Each polje In postavljene
            polje.GetValue(Nothing).Close()
            polje.SetValue(Nothing, Nothing)
        Next
        Try
            Directory.Delete(dir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>Helpers the test classes share.</summary>
Public Module Pomoc
    ''' <summary>The first column of the first row the query gives (Najdiv), or Nothing.</summary>
    Public Function Vrednost(ByVal cn As Object, ByVal sql As String) As Object
        Dim v As Object = Nothing
        WNDATA.Najdiv(cn, sql, v)
        Return v
    End Function

    ''' <summary>A row of values into a table of OD.MDB (columns as "a,b,c").</summary>
    Public Sub Vstavi(ByVal tabela As String, ByVal stolpci As String, ByVal ParamArray vrednosti() As Object)
        WNDATA.INSERTDR(WNDATA.ocnod, tabela, stolpci.Split(","c), vrednosti)
    End Sub

    ''' <summary>A count (or other whole number) the query gives on OD.MDB.</summary>
    Public Function Stevilo(ByVal sql As String) As Integer
        Return CInt(Vrednost(WNDATA.ocnod, sql))
    End Function

    ''' <summary>A control or field of the form, by name (the designers' Friend fields).</summary>
    Public Function Clan(ByVal o As Object, ByVal ime As String) As Object
        Return o.GetType.GetProperty(ime, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(o)
    End Function

    ''' <summary>The button with the text on a message box (Nothing on other forms).</summary>
    Public Function Gumb(ByVal f As Form, ByVal besedilo As String) As Button
        If f.GetType.Name <> "MessageBoxForm" Then Return Nothing
        Return f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = besedilo)
    End Function

    ''' <summary>A started timer that answers each message box with its first button and adds its text to sporocila.</summary>
    Public Function Odgovarjaj(ByVal sporocila As List(Of String)) As Timer
        Dim ura As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler ura.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                     sporocila.Add(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
                                     f.Controls.OfType(Of Button).First.PerformClick()
                                 Next
                             End Sub
        Return ura
    End Function

    ''' <summary>
    ''' A click (desni: right) on the grid's cell, as the window system sends it (button down, then up).
    ''' The menu a right click opens is disposed by the test: Mono does not put a ContextMenuStrip in the form's components.
    ''' A double click (dvojni) is down, up, double click, up, the pointer on the cell: Mono's grid finds its cell there.
    ''' </summary>
    Public Sub Klik(ByVal grid As DataGridView, ByVal stolpec As Integer, ByVal vrstica As Integer, Optional ByVal desni As Boolean = False, Optional ByVal dvojni As Boolean = False)
        Dim r = grid.GetCellDisplayRectangle(stolpec, vrstica, False)
        If dvojni Then Cursor.Position = grid.PointToScreen(New Drawing.Point(r.X + 5, r.Y + 5))
        For Each sporocilo In If(desni, {&H204, &H205}, If(dvojni, {&H201, &H202, &H203, &H202}, {&H201, &H202}))
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {Message.Create(grid.Handle, sporocilo, New IntPtr(If(desni, 2, 1)), New IntPtr((r.Y + 5) << 16 Or (r.X + 5)))})
        Next
    End Sub

    ''' <summary>A key pressed on the grid as the window system sends it: the form's keys first, then the grid's.</summary>
    Public Sub Tipka(ByVal grid As DataGridView, ByVal tipke As Keys)
        Dim m = Message.Create(grid.Handle, &H100, New IntPtr(tipke), IntPtr.Zero)
        If Not grid.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {m})
    End Sub

    ''' <summary>The last opened window of a type (the report or the XML export a button opened).</summary>
    Public Function Okno(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Closes the report windows still open, then runs act while every message box it shows
    ''' is answered with its first button, or with the button named odgovor where a box has one;
    ''' returns the report window it opened, taken before its message box is answered (rows in Rs0).</summary>
    Public Function Potrdi(ByVal act As Action, Optional ByVal odgovor As String = Nothing) As Frmotisk
        For Each r As Frmotisk In Application.OpenForms.OfType(Of Frmotisk).ToList
            r.Dispose()
        Next
        Dim prej As New List(Of Frmotisk)
        Dim nov As Frmotisk = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               nov = If(Application.OpenForms.OfType(Of Frmotisk).Except(prej).LastOrDefault, nov)
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                   Dim b As Button = If(Gumb(f, odgovor), f.Controls.OfType(Of Button)().OrderBy(Function(g) g.Left).FirstOrDefault())
                                   If b IsNot Nothing Then b.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return If(Application.OpenForms.OfType(Of Frmotisk).Except(prej).LastOrDefault, nov)
    End Function
End Module

''' <summary>The program's OleDb classes (stubs/ off Windows), made by name: the test project sees
''' System.Data's too, so the names alone would be ambiguous.</summary>
Friend Module OleDb
    Function Nov(ime As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(INIAccess).Assembly.GetType("System.Data.OleDb." & ime, True), args)
    End Function
End Module
