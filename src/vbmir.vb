Imports System.IO
Imports System.Drawing.Printing
''' <summary>
''' Utilities used all over the program: values of database fields, rounding, fixed-width text,
''' bank accounts, cursor and form helpers, the grid toolbar (search, filter, print, Excel, Word),
''' form layout kept between runs, and the session state (user, program, level).
''' </summary>
Module vbmir
    ''' <summary>Name of the logged-in user, written to the uporabnik columns and ulog.</summary>
    Public m_userlog As String = ""
    ''' <summary>Program code ("OD"): per-program ini names and uporabniki.tip.</summary>
    Public M_PROGRAM As String = ""
    ''' <summary>User level as two-digit text; "00" is the administrator. Login (frmLogin) sets it;
    ''' without a table of users the only user is the administrator.</summary>
    Public M_nivo As String = "00"
    ''' <summary>The company is in public administration (maticni.javnauprava).</summary>
    Public JEjavnauprava As Boolean
    ''' <summary>Set by the cancel button of the progress window; long loops stop on it.</summary>
    Public STAcancel As Boolean
    ''' <summary>Key of the open ulog row; -1 when none.</summary>
    Public Ulogkljuc As Integer

    '---------------------------------------------------------------- values of fields
    ''' <summary>Number of a field: Nothing, DBNull, "" or text that is no number give 0.</summary>
    Public Function Fn(ByVal value As Object) As Decimal
        If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return 0
        Return CDec(value)
    End Function

    ''' <summary>Text of a field: Nothing and DBNull give "".</summary>
    Public Function Fnc(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        If TypeOf value Is IConvertible Then Return CStr(value)
        Return value.ToString
    End Function

    ''' <summary>Yes/no of a field: Nothing, DBNull and what is no yes/no give False.</summary>
    Public Function Fnb(ByVal value As Object) As Boolean
        If value Is Nothing OrElse IsDBNull(value) Then Return False
        Try
            Return CBool(value)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>True for Nothing, DBNull and blank text.</summary>
    Public Function IsnullE(ByVal value As Object) As Boolean
        If value Is Nothing OrElse IsDBNull(value) Then Return True
        Return TypeOf value Is String AndAlso Trim(value) = ""
    End Function

    ''' <summary>Rounds to the given decimals, halves away from zero (2.675 gives 2.68, -0.5 gives -1).</summary>
    Public Function Round(ByVal value As Object, ByVal decimals As Integer) As Decimal
        Return Math.Round(Fn(value), decimals, MidpointRounding.AwayFromZero)
    End Function

    '---------------------------------------------------------------- text
    ''' <summary>Pads text on the left to length: PADL("7", 3, "0") gives "007".</summary>
    Public Function PADL(ByVal text As Object, ByVal length As Integer, ByVal padChar As String) As String
        Return Fnc(text).PadLeft(length, CChar(padChar))
    End Function

    ''' <summary>Pads text on the right to exactly length, cutting what is longer.</summary>
    Public Function PADr(ByVal text As Object, ByVal length As Integer, ByVal padChar As String) As String
        Return Strings.Left(Fnc(text).PadRight(length, CChar(padChar)), length)
    End Function

    ''' <summary>Field of exactly length characters for the bank file.</summary>
    Public Function fs(ByVal value As Object, ByVal length As Integer) As String
        Return PADr(value, length, " ")
    End Function

    ''' <summary>
    ''' Takes the first word off a list (words apart by blanks, commas or semicolons) and returns it;
    ''' the list keeps the rest, "" after the last word.
    ''' </summary>
    Public Function BESEDA(ByRef text As String) As String
        Dim loci() As Char = {" "c, ","c, ";"c, ControlChars.Tab}
        Dim t As String = Fnc(text).Trim(loci)
        Dim p As Integer = t.IndexOfAny(loci)
        If p < 0 Then
            text = ""
            Return t
        End If
        text = t.Substring(p).Trim(loci)
        Return t.Substring(0, p)
    End Function

    ''' <summary>
    ''' Adds the years, months and days from fromDate to toDate to the counters, then carries 30 days
    ''' into a month and 12 months into a year. A month is counted from a day to the same day of the
    ''' next month (31.1. to 28.2. when that month is shorter). No date from gives nothing to add.
    ''' </summary>
    Public Sub YMD_Diff(ByVal fromDate As Object, ByVal toDate As Object, ByRef years As Integer, ByRef months As Integer, ByRef days As Integer)
        If Not IsDate(fromDate) OrElse Not IsDate(toDate) Then Exit Sub
        Dim od As Date = CDate(fromDate).Date, doo As Date = CDate(toDate).Date
        If doo < od Then Exit Sub
        Dim m As Integer = (doo.Year - od.Year) * 12 + doo.Month - od.Month
        If od.AddMonths(m) > doo Then m -= 1
        days += (doo - od.AddMonths(m)).Days
        months += m Mod 12 + days \ 30
        days = days Mod 30
        years += m \ 12 + months \ 12
        months = months Mod 12
    End Sub

    ''' <summary>
    ''' Where the database of a connection string is: the file after "Data Source=" for OLE DB
    ''' (with "Provider="), "&lt;database&gt;.dbo" for SQL Server.
    ''' </summary>
    Public Function izloci_pot(ByVal connString As Object) As String
        Dim b As New System.Data.Common.DbConnectionStringBuilder
        b.ConnectionString = Fnc(connString)
        If b.ContainsKey("provider") Then Return If(b.ContainsKey("data source"), CStr(b("data source")), "")
        For Each k As String In New String() {"initial catalog", "database"}
            If b.ContainsKey(k) Then Return CStr(b(k)) & ".dbo"
        Next
        Return ""
    End Function

    ''' <summary>Folder of a file path, without the last "\" ("" for a bare file name).</summary>
    Public Function StripFileName(ByVal path As Object) As String
        Dim s As String = Fnc(path)
        Dim p As Integer = s.LastIndexOfAny(New Char() {"\"c, "/"c})
        Return If(p < 0, "", s.Substring(0, p))
    End Function

    '---------------------------------------------------------------- bank accounts
    ''' <summary>
    ''' A Slovenian account in the 15 digits of the bank file: "02010-0012345641" and the IBAN
    ''' "SI56 0201 0001 2345 641" both give "020100012345641". Check digits that do not agree
    ''' (ISO 7064 mod 97-10, the IBAN's and the account's own) or an account that is not Slovenian
    ''' give "", so callers refuse it by its length.
    ''' </summary>
    Public Function Trkfun(ByVal account As Object) As String
        Dim s As String = New String(Fnc(account).ToUpper.Replace("IBAN", "").Where(Function(c) Char.IsLetterOrDigit(c)).ToArray)
        If s.StartsWith("SI") Then
            If s.Length < 4 OrElse Mod97(s.Substring(4) & s.Substring(0, 4)) <> 1 Then Return ""
            s = s.Substring(4)
        End If
        If s.Length <> 15 OrElse Not s.All(Function(c) Char.IsDigit(c)) OrElse Mod97(s) <> 1 Then Return ""
        Return s
    End Function

    ''' <summary>Account as written, without the words "IBAN " and "SI56" (no check).</summary>
    Public Function TrkfunOLD(ByVal account As Object) As String
        Return Trim(Fnc(account)).Replace("IBAN ", "").Replace("SI56", "").Trim
    End Function

    ''' <summary>Remainder mod 97 of a number written in digits and letters (A = 10 ... Z = 35).</summary>
    Private Function Mod97(ByVal s As String) As Integer
        Dim r As Integer = 0
        For Each c As Char In s
            If Char.IsDigit(c) Then
                r = (r * 10 + AscW(c) - 48) Mod 97
            Else
                r = (r * 100 + AscW(c) - 55) Mod 97
            End If
        Next
        Return r
    End Function

    ''' <summary>Slovenian banks by the first digits of the account: code, BIC, name.</summary>
    Private ReadOnly Banke As String()() = {
        New String() {"01", "BSLJSI2X", "Banka Slovenije"},
        New String() {"02", "LJBASI2X", "NLB d.d."},
        New String() {"03", "SKBASI2X", "SKB banka d.d."},
        New String() {"04", "KBMASI2X", "Nova KBM d.d."},
        New String() {"05", "ABANSI2X", "Abanka d.d."},
        New String() {"07", "GORESI2X", "Gorenjska banka d.d."},
        New String() {"10", "BAKOSI2X", "Banka Intesa Sanpaolo d.d."},
        New String() {"19", "SZKBSI2X", "Deželna banka Slovenije d.d."},
        New String() {"29", "BACXSI22", "UniCredit Banka Slovenija d.d."},
        New String() {"33", "HAABSI22", "Addiko Bank d.d."},
        New String() {"34", "KSPKSI22", "Banka Sparkasse d.d."},
        New String() {"61", "HDELSI22", "Delavska hranilnica d.d."}}

    ''' <summary>
    ''' Code, BIC and name of the bank that keeps the account: the longest code of table banke
    ''' (ocnPART) that begins the account, else of the list above; Nothing when neither knows it.
    ''' </summary>
    Private Function NajdiBanko(ByVal account As Object) As String()
        Dim s As String = Trkfun(account)
        If s = "" Then s = New String(TrkfunOLD(account).Where(Function(c) Char.IsDigit(c)).ToArray)
        If s = "" Then Return Nothing
        Dim najdaljsa = Function(seznam As IEnumerable(Of String())) seznam.Where(Function(b) b(0) <> "" AndAlso s.StartsWith(b(0))).OrderByDescending(Function(b) b(0).Length).FirstOrDefault
        Dim tabela As New List(Of String())
        If WNDATA.ocnPART IsNot Nothing Then
            Try
                For Each r As DataRow In WNDATA.getdt(WNDATA.ocnPART, "select sifra, bic, naziv from banke").Rows
                    tabela.Add(New String() {Fnc(r(0)).Trim, Fnc(r(1)).Trim, Fnc(r(2)).Trim})
                Next
            Catch ex As Exception
            End Try
        End If
        Return If(najdaljsa(tabela), najdaljsa(Banke))
    End Function

    ''' <summary>BIC of the bank that keeps the account; "" when it is not known.</summary>
    Public Function Trkbic(ByVal account As Object) As String
        Dim b() As String = NajdiBanko(account)
        Return If(b Is Nothing, "", b(1))
    End Function

    ''' <summary>Name of the bank that keeps the account; "" when it is not known.</summary>
    Public Function TRkbanka(ByVal account As Object) As String
        Dim b() As String = NajdiBanko(account)
        Return If(b Is Nothing, "", b(2))
    End Function

    '---------------------------------------------------------------- session, licence
    ''' <summary>Login name of the Windows user.</summary>
    Public Function GetUserName() As String
        Return Environment.UserName
    End Function

    ''' <summary>
    ''' Registration of the program. Only a registration issued by the maker counts, and none has
    ''' been issued here: the answer is 0, not registered.
    ''' </summary>
    Public Function registriraj(ByVal flag As Boolean) As Integer
        Return 0
    End Function

    ''' <summary>Licence key for a serial: keys come only from the maker, so there is none ("").</summary>
    Public Function GetKey(ByVal serial As String) As String
        Return ""
    End Function

    '---------------------------------------------------------------- cursor, forms, keys
    Public Sub SetHourglass()
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Sub Setnormal()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>Adds a row and makes it the current one (Mono's AddNew leaves the position on the row it was on).</summary>
    Public Sub DodajVrstico(ByVal bs As BindingSource)
        RemoveHandler bs.ListChanged, AddressOf KoncanaVrstica
        AddHandler bs.ListChanged, AddressOf KoncanaVrstica
        bs.AddNew()
        bs.Position = bs.Count - 1
    End Sub

    ''' <summary>
    ''' A new row that is ended is announced once more (Mono's DataView), and Mono's grid adds a row for
    ''' it again after the list's rows: a blank row with no record behind it. The grids that show the
    ''' list drop that row (their rows are not made again: the row may be ended while the grid moves).
    ''' </summary>
    Private Sub KoncanaVrstica(ByVal sender As Object, ByVal e As ComponentModel.ListChangedEventArgs)
        If e.ListChangedType <> ComponentModel.ListChangedType.ItemAdded OrElse sender(e.NewIndex).IsNew Then Return
        For Each okno As Form In Application.OpenForms
            For Each m In Mreze(okno, sender)
                If m.Rows.Count - If(m.NewRowIndex < 0, 0, 1) > sender.Count Then m.Rows.RemoveAt(sender.Count)
            Next
        Next
    End Sub

    ''' <summary>The grids among the control's own that show the list.</summary>
    Private Iterator Function Mreze(ByVal parent As Control, ByVal bs As Object) As IEnumerable(Of DataGridView)
        For Each c As Control In parent.Controls
            If TypeOf c Is DataGridView AndAlso CType(c, DataGridView).DataSource Is bs Then Yield c
            For Each m In Mreze(c, bs)
                Yield m
            Next
        Next
    End Function

    ''' <summary>
    ''' The grid left (its Validated): the value being typed is ended, and a new row, checked first with
    ''' the form's RowValidating when preveri (Mono's grid raises none when the row is left), is ended
    ''' (a typed row stays pending, with no changes to save, until ended). False when a value refused or the check keeps the row.
    ''' </summary>
    Public Function KoncajVrstico(ByVal grid As DataGridView, ByVal bs As BindingSource, ByVal RowValidating As DataGridViewCellCancelEventHandler, ByVal preveri As Boolean) As Boolean
        If Not KoncajCelico(grid) Then Return False
        If preveri AndAlso TypeOf bs.Current Is DataRowView AndAlso bs.Current.IsNew Then
            Dim e As New DataGridViewCellCancelEventArgs(0, bs.Position)
            RowValidating(grid, e)
            If e.Cancel Then Return False
        End If
        bs.EndEdit()
        Return True
    End Function

    ''' <summary>
    ''' Ends the cell's edit; False when the form refuses the value, which stays in the cell to be
    ''' corrected. Mono's EndEdit shows the refusal and then ends the row anyway (a new row without its
    ''' key ended the program, one without its employee was saved): the value is committed first.
    ''' </summary>
    Public Function KoncajCelico(ByVal grid As DataGridView) As Boolean
        If Not grid.IsCurrentCellInEditMode OrElse grid.CommitEdit(DataGridViewDataErrorContexts.Commit) Then Return grid.EndEdit()
        grid.EditingControl.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Cancels the edit of the current row and gives a changed row its saved values back: Mono
    ''' writes a typed value into the row with no edit begun, so CancelEdit alone restores nothing.
    ''' </summary>
    Public Sub PrekliciVrstico(ByVal bs As BindingSource)
        Dim drv As DataRowView = TryCast(bs.Current, DataRowView)
        bs.CancelEdit()
        If drv IsNot Nothing AndAlso drv.Row.RowState = DataRowState.Modified Then drv.Row.RejectChanges()
    End Sub

    ''' <summary>
    ''' Ends a form: one shown with ShowDialog gets its result (Mono leaves the other windows
    ''' disabled after a dispose inside ShowDialog), another is disposed.
    ''' </summary>
    Public Sub Zapri(ByVal frm As Form)
        If frm.Modal Then frm.DialogResult = DialogResult.OK Else frm.Dispose()
    End Sub

    ''' <summary>
    ''' A composite box (DGcombo, UCdate) focused (WM_SETFOCUS): Mono leaves a box outside as its active
    ''' control when that box refused the Tab into it (its Validating cancelled), and activating it threw
    ''' "Cannot activate invisible or disabled control", ending the program. The box's own text box is
    ''' activated instead; False when the box outside refused again and keeps the focus.
    ''' </summary>
    Public Function AktivirajLastno(ByVal ctl As ContainerControl, ByVal txt As Control) As Boolean
        If ctl.Contains(ctl.ActiveControl) Then Return True
        ctl.ActiveControl = txt
        Return ctl.Contains(ctl.ActiveControl)
    End Function

    ''' <summary>
    ''' Shows a form (or brings it forward when it is open) in the given window state; with owned
    ''' True it stays above the form it was opened from (previews and look-ups).
    ''' </summary>
    Public Sub ShowForm(ByVal frm As Form, ByVal owned As Boolean, ByVal state As FormWindowState)
        If frm.Visible Then
            frm.WindowState = state
            frm.Activate()
            Exit Sub
        End If
        Dim lastnik As Form = Form.ActiveForm
        If owned AndAlso lastnik IsNot Nothing AndAlso lastnik IsNot frm Then frm.Owner = lastnik
        frm.WindowState = state
        frm.Show()
    End Sub

    ''' <summary>Enter in a field moves on to the next field (attached with AddHandler ... KeyDown).</summary>
    Public Sub Enter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter OrElse e.Modifiers <> Keys.None Then Exit Sub
        Dim ctl As Control = sender
        Dim frm As Form = ctl.FindForm
        If frm Is Nothing Then Exit Sub
        frm.SelectNextControl(ctl, True, True, True, True)
        e.Handled = True
        e.SuppressKeyPress = True
    End Sub

    ''' <summary>Enter in the grid moves to the next visible cell, at the end of a row to the next row.</summary>
    Public Sub DgtabelaEnter_kedown(ByVal grid As DataGridView)
        If grid.CurrentCell Is Nothing Then Exit Sub
        Dim vrstica As Integer = grid.CurrentCell.RowIndex
        ' The visible columns in their shown order (Mono's Columns.GetNextColumn finds none).
        Dim vidni = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim stolpec As DataGridViewColumn = vidni.FirstOrDefault(Function(c) c.DisplayIndex > grid.Columns(grid.CurrentCell.ColumnIndex).DisplayIndex)
        If stolpec Is Nothing Then
            If vrstica + 1 >= grid.Rows.Count Then Exit Sub
            vrstica += 1
            stolpec = vidni(0)
        End If
        grid.CurrentCell = grid(stolpec.Index, vrstica)
    End Sub

    '---------------------------------------------------------------- grid toolbar
    ''' <summary>
    ''' Finds the first row whose value begins with text - in the column the grid is sorted on,
    ''' else keyColumn, else the current column - and makes it current. True when found. Callers
    ''' pass False for the last two arguments; what they chose is not known.
    ''' </summary>
    Public Function DGisci(ByVal grid As DataGridView, ByVal text As String, ByVal bs As BindingSource, ByVal keyColumn As String, Optional ByVal flag1 As Boolean = False, Optional ByVal flag2 As Boolean = False) As Boolean
        If Fnc(text) = "" OrElse bs.Count = 0 Then Return False
        Dim stolpec As String = ""
        If grid.SortedColumn IsNot Nothing Then stolpec = grid.SortedColumn.DataPropertyName
        If stolpec = "" Then stolpec = Fnc(keyColumn)
        If stolpec = "" AndAlso grid.CurrentCell IsNot Nothing Then stolpec = grid.Columns(grid.CurrentCell.ColumnIndex).DataPropertyName
        If stolpec = "" Then Return False
        Try
            For i As Integer = 0 To bs.Count - 1
                If Fnc(bs(i)(stolpec)).StartsWith(text, StringComparison.CurrentCultureIgnoreCase) Then
                    bs.Position = i
                    Return True
                End If
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Filters the rows on the current column: text columns on rows that contain filterText (with
    ''' exclude True: that do not), other columns on rows equal (unequal) to it. The filter is added
    ''' to the one in force, kept in the combo for choosing again, and shown in the caption.
    ''' </summary>
    Public Sub DGsetfilter(ByVal grid As DataGridView, ByVal bs As BindingSource, ByVal filterText As String, ByVal exclude As Boolean, ByVal combo As ToolStripComboBox, ByRef caption As String)
        Dim dv As DataView = TryCast(bs.List, DataView)
        ' The column is taken first, then the cell's edit is ended: Mono's grid keeps a cell being edited
        ' as current when the filter hides its row, and the list shown again later stops on it (no rows,
        ' no current row); ending it can move the current cell to another column (a list reloaded).
        If grid.CurrentCell Is Nothing OrElse dv Is Nothing Then Exit Sub
        Dim ime As String = grid.Columns(grid.CurrentCell.ColumnIndex).DataPropertyName
        If Not KoncajCelico(grid) Then Exit Sub
        If Not dv.Table.Columns.Contains(ime) Then Exit Sub
        Dim tip As Type = dv.Table.Columns(ime).DataType
        Dim st As String = "[" & ime & "]"
        Dim v As String = Fnc(filterText).Replace("'", "''")
        Dim pogoj As String
        If v = "" Then
            pogoj = st & If(exclude, " IS NOT NULL", " IS NULL")
        ElseIf tip Is GetType(String) Then
            v = String.Concat(v.Select(Function(c) If("*%[]".Contains(c), "[" & c & "]", c.ToString)))
            pogoj = If(exclude, "(" & st & " NOT LIKE '*" & v & "*' OR " & st & " IS NULL)", st & " LIKE '*" & v & "*'")
        ElseIf tip Is GetType(Date) AndAlso IsDate(filterText) Then
            pogoj = st & If(exclude, "<>", "=") & "#" & CDate(filterText).ToString("MM\/dd\/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"
        ElseIf tip IsNot GetType(Boolean) AndAlso IsNumeric(filterText) Then
            ' A number as a number: the cell shows it formatted (100.00), the stored one reads 100.
            pogoj = st & If(exclude, "<>", "=") & CDec(filterText).ToString(Globalization.CultureInfo.InvariantCulture)
        Else
            pogoj = "CONVERT(" & st & ", 'System.String')" & If(exclude, "<>", "=") & "'" & v & "'"
        End If
        Try
            NastaviFilter(grid, bs, If(Fnc(bs.Filter) = "", pogoj, "(" & bs.Filter & ") AND " & pogoj))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not combo.Items.Contains(bs.Filter) Then combo.Items.Add(bs.Filter)
        caption = FilterCaption(caption, bs.Filter)
    End Sub

    ''' <summary>
    ''' Sets the list's filter (a new one, or an earlier one chosen from the filter menu's list): the
    ''' cell's edit is ended first (False when its value is refused; Mono's grid kept the editor where
    ''' a hidden row was), then the list starts from its first row (Mono keeps a position past the end
    ''' of the shorter list, and its grid then shows the rows no longer in it).
    ''' </summary>
    Public Function NastaviFilter(ByVal grid As DataGridView, ByVal bs As BindingSource, ByVal filter As String) As Boolean
        If Not KoncajCelico(grid) Then Return False
        If bs.Count > 0 Then bs.Position = 0
        bs.Filter = filter
        Return True
    End Function

    Private Const FilterOznaka As String = "   Filter: "

    ''' <summary>Caption with the filter in force shown after it; an empty filter takes it away.</summary>
    Public Function FilterCaption(ByVal caption As String, ByVal filter As String) As String
        Dim p As Integer = Fnc(caption).IndexOf(FilterOznaka)
        If p >= 0 Then caption = caption.Substring(0, p)
        If Fnc(filter) <> "" Then caption &= FilterOznaka & filter
        Return caption
    End Function

    ''' <summary>Visible columns in the order shown, image columns left out (no text).</summary>
    Private Function VidniStolpci(ByVal grid As DataGridView) As List(Of DataGridViewColumn)
        Return grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso Not TypeOf c Is DataGridViewImageColumn).OrderBy(Function(c) c.DisplayIndex).ToList
    End Function

    ''' <summary>Headers, then the shown text of every visible row.</summary>
    Private Function TabelaBesedil(ByVal grid As DataGridView) As List(Of String())
        Dim st As List(Of DataGridViewColumn) = VidniStolpci(grid)
        Dim t As New List(Of String())
        t.Add(st.Select(Function(c) c.HeaderText).ToArray)
        For Each r As DataGridViewRow In grid.Rows
            If r.Visible AndAlso Not r.IsNewRow Then t.Add(st.Select(Function(c) Fnc(r.Cells(c.Index).FormattedValue)).ToArray)
        Next
        Return t
    End Function

    ''' <summary>Prints the visible rows under a title, with a preview first.</summary>
    Public Sub dgPrint(ByVal grid As DataGridView, ByVal title As String, Optional ByVal landscape As Boolean = False)
        Dim st As List(Of DataGridViewColumn) = VidniStolpci(grid)
        Dim t As List(Of String()) = TabelaBesedil(grid)
        Dim naslednja As Integer = 1
        Dim sirine() As Single = Nothing, velikost As Single
        ' Each column as wide as its widest text in bold at the font's size, with a gap.
        Dim izmeri = Function(g As Graphics, pt As Single) As Single()
                         Using fm As New Font(grid.Font.FontFamily, pt, FontStyle.Bold)
                             Return st.Select(Function(c, i) t.Max(Function(v) g.MeasureString(v(i), fm).Width) + 4).ToArray
                         End Using
                     End Function
        Dim doc As New PrintDocument
        doc.DocumentName = title
        AddHandler doc.BeginPrint, Sub(s, e) naslednja = 1
        Dim risi As PrintPageEventHandler =
            Sub(s As Object, e As PrintPageEventArgs)
                Dim r As Rectangle = e.MarginBounds
                ' The columns as wide as their texts and the font made smaller when they do not fit the
                ' page (measured once): a value is printed whole, not cut to the grid's column width.
                If sirine Is Nothing Then
                    velikost = 9
                    sirine = izmeri(e.Graphics, velikost)
                    Do While sirine.Sum > r.Width AndAlso velikost > 1
                        velikost *= Math.Min(0.95!, r.Width / sirine.Sum)
                        sirine = izmeri(e.Graphics, velikost)
                    Loop
                End If
                Dim y As Single = r.Top
                Using f As New Font(grid.Font.FontFamily, velikost), fb As New Font(grid.Font.FontFamily, velikost, FontStyle.Bold), fv As New Font(grid.Font.FontFamily, 12, FontStyle.Bold)
                    e.Graphics.DrawString(title, fv, Brushes.Black, r.Left, y)
                    y += fv.GetHeight(e.Graphics) * 1.5!
                    Dim h As Single = f.GetHeight(e.Graphics) + 2
                    Dim vrstica = Sub(besedila() As String, pisava As Font)
                                      Dim x As Single = r.Left
                                      For i As Integer = 0 To st.Count - 1
                                          e.Graphics.DrawString(besedila(i), pisava, Brushes.Black, x, y)
                                          x += sirine(i)
                                      Next
                                      y += h
                                  End Sub
                    vrstica(t(0), fb)
                    e.Graphics.DrawLine(Pens.Black, r.Left, y, r.Right, y)
                    While naslednja < t.Count AndAlso y + h <= r.Bottom
                        vrstica(t(naslednja), f)
                        naslednja += 1
                    End While
                End Using
                e.HasMorePages = naslednja < t.Count
            End Sub
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            Using f As New Form With {.Text = title, .Size = New Size(900, 700)}
                f.Controls.Add(StraniKotSlike(risi, landscape))
                f.ShowDialog()
            End Using
            Exit Sub
        End If
        doc.DefaultPageSettings.Landscape = landscape
        AddHandler doc.PrintPage, risi
        Using dlg As New PrintPreviewDialog
            dlg.Document = doc
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The pages that risi draws, as pictures of A4 pages at 100 dots an inch in a scrolling panel:
    ''' the print preview goes through the printer driver, so with no printer installed this shows them.
    ''' </summary>
    Public Function StraniKotSlike(ByVal risi As PrintPageEventHandler, ByVal landscape As Boolean) As FlowLayoutPanel
        Dim velikost As Size = If(landscape, New Size(1169, 827), New Size(827, 1169))
        Dim plosca As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        Dim e As PrintPageEventArgs
        Do
            Dim slika As New Bitmap(velikost.Width, velikost.Height)
            Using g As Graphics = Graphics.FromImage(slika)
                g.Clear(Color.White)
                e = New PrintPageEventArgs(g, New Rectangle(80, 80, velikost.Width - 160, velikost.Height - 160), New Rectangle(Point.Empty, velikost), Nothing)
                risi(Nothing, e)
            End Using
            plosca.Controls.Add(New PictureBox With {.Image = slika, .Size = velikost})
        Loop While e.HasMorePages
        Return plosca
    End Function

    ''' <summary>Writes the visible rows to a CSV file in the temp folder and opens it (Excel).</summary>
    Public Sub TabelaVexcel(ByVal grid As DataGridView)
        Dim sep As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
        Dim vrstice = TabelaBesedil(grid).Select(Function(v) String.Join(sep, v.Select(Function(x) """" & x.Replace("""", """""") & """")))
        OdpriDatoteko("csv", String.Join(vbCrLf, vrstice))
    End Sub

    ''' <summary>Writes the title and the visible rows as a table to a file Word opens, and opens it.</summary>
    Public Sub TabelaVword(ByVal grid As DataGridView, ByVal title As String)
        Dim html As New System.Text.StringBuilder("<html><head><meta charset=""utf-8""></head><body><h3>" & Net.WebUtility.HtmlEncode(title) & "</h3><table border=""1"" cellspacing=""0"">")
        Dim celica As String = "th"
        For Each v As String() In TabelaBesedil(grid)
            html.Append("<tr>")
            For Each x As String In v
                html.Append("<" & celica & ">" & Net.WebUtility.HtmlEncode(x) & "</" & celica & ">")
            Next
            html.Append("</tr>")
            celica = "td"
        Next
        OdpriDatoteko("doc", html.Append("</table></body></html>").ToString)
    End Sub

    Private Sub OdpriDatoteko(ByVal koncnica As String, ByVal vsebina As String)
        Dim f As String = Path.Combine(Path.GetTempPath, "Tabela_" & Now.ToString("yyyyMMdd_HHmmss") & "." & koncnica)
        Try
            File.WriteAllText(f, vsebina, New System.Text.UTF8Encoding(True))
            Process.Start(f)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    '---------------------------------------------------------------- form layout between runs
    ''' <summary>The user's own file of form layouts and values.</summary>
    Private Function FormIni() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LWN" & M_PROGRAM & "FORME.INI")
    End Function

    Private Sub ShraniOkno(ByVal frm As Form)
        Dim b As Rectangle = If(frm.WindowState = FormWindowState.Normal, frm.Bounds, frm.RestoreBounds)
        INIAccess.INIWrite(FormIni, frm.Name, "okno", String.Join(",", b.Left, b.Top, b.Width, b.Height, CInt(frm.WindowState)))
    End Sub

    Private Sub CitajOkno(ByVal frm As Form, ByVal sekcija As String)
        Dim v() As String = INIAccess.INIRead(FormIni, sekcija, "okno").Split(","c)
        If v.Length <> 5 Then Exit Sub
        frm.StartPosition = FormStartPosition.Manual
        frm.Bounds = New Rectangle(Val(v(0)), Val(v(1)), Val(v(2)), Val(v(3)))
        If Val(v(4)) = FormWindowState.Maximized Then frm.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>Keeps the form's place and size and the grid's column widths and order.</summary>
    Public Sub Shrani_TABformo(ByVal frm As Form, ByVal grid As DataGridView)
        ShraniOkno(frm)
        For Each c As DataGridViewColumn In grid.Columns
            INIAccess.INIWrite(FormIni, frm.Name, grid.Name & "." & c.Name, c.Width & "," & c.DisplayIndex)
        Next
    End Sub

    ''' <summary>
    ''' Puts back what Shrani_TABformo kept: column widths and order, and with withWindow the
    ''' form's place and size. section names another set than the form's own.
    ''' </summary>
    Public Sub Citaj_TABformo(ByVal frm As Form, ByVal grid As DataGridView, Optional ByVal section As String = "", Optional ByVal withWindow As Boolean = True)
        Dim sekcija As String = If(Fnc(section) = "", frm.Name, section)
        If withWindow Then CitajOkno(frm, sekcija)
        Dim vrstni As New List(Of KeyValuePair(Of Integer, DataGridViewColumn))
        For Each c As DataGridViewColumn In grid.Columns
            Dim v() As String = INIAccess.INIRead(FormIni, sekcija, grid.Name & "." & c.Name).Split(","c)
            If v.Length <> 2 Then Continue For
            If Val(v(0)) > 0 Then c.Width = Val(v(0))
            vrstni.Add(New KeyValuePair(Of Integer, DataGridViewColumn)(Val(v(1)), c))
        Next
        For Each p In vrstni.OrderBy(Function(x) x.Key)
            If p.Key < grid.Columns.Count Then p.Value.DisplayIndex = p.Key
        Next
    End Sub

    ''' <summary>Input controls whose values are kept: not bound to data, not passwords, no grids.</summary>
    Private Iterator Function Vnosna(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            If c.DataBindings.Count > 0 OrElse TypeOf c Is DataGridView Then Continue For
            If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton OrElse TypeOf c Is ComboBox OrElse TypeOf c Is NumericUpDown OrElse TypeOf c Is DateTimePicker OrElse TypeOf c Is UserControl Then
                Yield c
            ElseIf TypeOf c Is TextBox Then
                Dim t As TextBox = c
                If Not t.Multiline AndAlso t.PasswordChar = vbNullChar AndAlso Not t.UseSystemPasswordChar Then Yield c
            Else
                For Each n As Control In Vnosna(c)
                    Yield n
                Next
            End If
        Next
    End Function

    ''' <summary>Keeps the value of one control of the form.</summary>
    Public Sub Shrani_FORMElement(ByVal frm As Form, ByVal ctl As Control)
        Dim v As String
        If TypeOf ctl Is CheckBox Then
            v = CType(ctl, CheckBox).Checked.ToString
        ElseIf TypeOf ctl Is RadioButton Then
            v = CType(ctl, RadioButton).Checked.ToString
        ElseIf TypeOf ctl Is NumericUpDown Then
            v = CType(ctl, NumericUpDown).Value.ToString(Globalization.CultureInfo.InvariantCulture)
        ElseIf TypeOf ctl Is DateTimePicker Then
            v = CType(ctl, DateTimePicker).Value.ToString("yyyy-MM-dd")
        Else
            v = ctl.Text
        End If
        INIAccess.INIWrite(FormIni, frm.Name, ctl.Name, v)
    End Sub

    ''' <summary>Puts back the kept value of one control; nothing when none (or "") was kept.</summary>
    Public Sub Citaj_FORMElement(ByVal frm As Form, ByVal ctl As Control)
        Dim v As String = INIAccess.INIRead(FormIni, frm.Name, ctl.Name)
        If v = "" Then Exit Sub
        Try
            If TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = CBool(v)
            ElseIf TypeOf ctl Is RadioButton Then
                CType(ctl, RadioButton).Checked = CBool(v)
            ElseIf TypeOf ctl Is NumericUpDown Then
                CType(ctl, NumericUpDown).Value = Decimal.Parse(v, Globalization.CultureInfo.InvariantCulture)
            ElseIf TypeOf ctl Is DateTimePicker Then
                CType(ctl, DateTimePicker).Value = Date.ParseExact(v, "yyyy-MM-dd", Nothing)
            Else
                ctl.Text = v
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Keeps the form's place and size and the values of its input controls.</summary>
    Public Sub Shrani_formo(ByVal frm As Form)
        ShraniOkno(frm)
        For Each c As Control In Vnosna(frm).ToList
            Shrani_FORMElement(frm, c)
        Next
    End Sub

    ''' <summary>Puts back the values Shrani_formo kept, and with withWindow the place and size.</summary>
    Public Sub Citaj_formo(ByVal frm As Form, ByVal withWindow As Boolean)
        If withWindow Then CitajOkno(frm, frm.Name)
        For Each c As Control In Vnosna(frm).ToList
            Citaj_FORMElement(frm, c)
        Next
    End Sub
End Module
