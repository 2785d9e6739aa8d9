Imports System.ComponentModel

''' <summary>
''' Code box with a label for the name found by SQLvalid and a drop-down list (F4, Alt+Down or
''' double click) of the rows of SQLdropdown. An unknown code is refused on leaving unless
''' DovoliBrezValidacije; an empty one when DovoliPrazno is False (and ValidirajPrazno True,
''' the default: with ValidirajPrazno False an empty code is not checked and its label stays).
''' </summary>
Public Class DGcombo
    Inherits UserControl

    Private WithEvents txt As New TextBox
    Private lbl As New Label
    Private najdeno As DataRow
    Private m_textsize As Single = 80

    Public Property SQLcn As String = ""
    Public Property SQLdropdown As String = ""
    Public Property SQLvalid As String = ""
    Public Property SQLwherenum As String = ""
    Public Property sqlwherestring As String = ""
    Public Property sqlwherestringdo2 As String = ""
    Public Property Bindtext As String = ""
    Public Property DGcolsizes As String = ""
    Public Property DGwidth As Single
    <DefaultValue(True)> Public Property DovoliPrazno As Boolean = True
    <DefaultValue(True)> Public Property ValidirajPrazno As Boolean = True
    <DefaultValue(False)> Public Property DovoliBrezValidacije As Boolean
    ''' <summary>Connection given by the caller; wins over SQLcn.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ocn As Object
    ''' <summary>Control outside that also receives the found name.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Lnaziv As Control

    Public Sub New()
        txt.Location = New Point(0, 0)
        lbl.AutoSize = False
        lbl.TextAlign = ContentAlignment.MiddleLeft
        lbl.Margin = Padding.Empty ' the label ends at the box's edge; its margin beyond made a box with AutoSize grow at each layout (Mono)
        Controls.Add(txt)
        Controls.Add(lbl)
        Size = New Size(300, 21)
        Razporedi()
    End Sub

    Private Sub Razporedi()
        txt.Width = CInt(m_textsize)
        lbl.SetBounds(txt.Width + 3, 0, Math.Max(0, Width - txt.Width - 3), txt.Height)
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        Razporedi()
    End Sub

    Public Property textsize As Single
        Get
            Return m_textsize
        End Get
        Set(value As Single)
            m_textsize = value
            Razporedi()
        End Set
    End Property

    <Bindable(True), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return txt.Text
        End Get
        Set(value As String)
            txt.Text = If(value, "")
            Prikazi()
        End Set
    End Property

    ''' <summary>Sets the code, shows its name and writes it to the bound field at once.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property SetText As String
        Set(value As String)
            Text = value
            For Each b As Binding In DataBindings
                b.WriteValue()
            Next
        End Set
    End Property

    Public Property lbltext As String
        Get
            Return lbl.Text
        End Get
        Set(value As String)
            lbl.Text = value
        End Set
    End Property

    ''' <summary>Columns after code and name of the row found by SQLvalid; DBNull when absent.</summary>
    Public ReadOnly Property Validfields(i As Integer) As Object
        Get
            If najdeno Is Nothing OrElse i + 2 >= najdeno.Table.Columns.Count Then Return DBNull.Value
            Return najdeno(i + 2)
        End Get
    End Property

    Public Property Maxlength As Integer
        Get
            Return txt.MaxLength
        End Get
        Set(value As Integer)
            txt.MaxLength = value
        End Set
    End Property

    ''' <summary>"Upper", "Lower" or "Normal".</summary>
    Public Property CharacterCasing As String
        Get
            Return txt.CharacterCasing.ToString
        End Get
        Set(value As String)
            txt.CharacterCasing = [Enum].Parse(GetType(CharacterCasing), value, True)
        End Set
    End Property

    Public Property combobackcolor As Color
        Get
            Return txt.BackColor
        End Get
        Set(value As Color)
            txt.BackColor = value
        End Set
    End Property

    Public Property comboforecolor As Color
        Get
            Return txt.ForeColor
        End Get
        Set(value As Color)
            txt.ForeColor = value
        End Set
    End Property

    Public Property lblbackcolor As Color
        Get
            Return lbl.BackColor
        End Get
        Set(value As Color)
            lbl.BackColor = value
        End Set
    End Property

    Public Property lblforecolor As Color
        Get
            Return lbl.ForeColor
        End Get
        Set(value As Color)
            lbl.ForeColor = value
        End Set
    End Property

    Public Property lblFont As Font
        Get
            Return lbl.Font
        End Get
        Set(value As Font)
            lbl.Font = value
        End Set
    End Property

    Private Function Povezava() As Object
        Return If(ocn, DGiskanje.Povezava(SQLcn))
    End Function

    ''' <summary>Looks the code up and shows the name (a name found also in Lnaziv when the user validates); False when not found.</summary>
    Private Function Prikazi(Optional vLnaziv As Boolean = False) As Boolean
        najdeno = Nothing
        If txt.Text.Trim <> "" AndAlso SQLvalid > "" Then najdeno = DGiskanje.Najdi(Povezava, SQLcn, SQLdropdown, SQLvalid, txt.Text.Trim)
        If txt.Text.Trim = "" AndAlso Not ValidirajPrazno Then Return True
        Dim naziv As String = If(najdeno Is Nothing, "", vbmir.Fnc(najdeno(1)))
        lbl.Text = naziv
        If vLnaziv AndAlso Lnaziv IsNot Nothing AndAlso najdeno IsNot Nothing Then Lnaziv.Text = naziv ' an empty or unknown code leaves the text typed there (Mono validates every box on closing)
        Return najdeno IsNot Nothing
    End Function

    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        If txt.Text.Trim = "" Then
            Prikazi(True)
            e.Cancel = Not DovoliPrazno AndAlso ValidirajPrazno
        ElseIf SQLvalid > "" AndAlso Not Prikazi(True) AndAlso Not DovoliBrezValidacije Then
            lbl.Text = "Šifra ne obstaja!"
            Beep()
            e.Cancel = True
        End If
        If Not e.Cancel Then MyBase.OnValidating(e)
    End Sub

    ''' <summary>Focused, the own text box is activated, not a box outside that Mono left as active (vbmir.AktivirajLastno).</summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = 7 AndAlso Not AktivirajLastno(Me, txt) Then Return ' WM_SETFOCUS
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        If TypeOf Tag Is String AndAlso Tag = "U" Then txt.CharacterCasing = Windows.Forms.CharacterCasing.Upper
        MyBase.OnEnter(e)
    End Sub

    Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txt.TextChanged
        OnTextChanged(e)
    End Sub

    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt.KeyDown
        If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
            OdpriSeznam()
            e.Handled = True
        Else
            OnKeyDown(e)
        End If
    End Sub

    Private Sub txt_DoubleClick(sender As Object, e As EventArgs) Handles txt.DoubleClick
        OdpriSeznam()
    End Sub

    Private Sub OdpriSeznam()
        Dim r As DataRow = DGiskanje.Izberi(Me, Povezava, SQLcn, SQLdropdown, SQLwherenum, sqlwherestring, sqlwherestringdo2, txt.Text.Trim, DGcolsizes, DGwidth)
        If r IsNot Nothing Then
            Text = vbmir.Fnc(r(0))
            txt.SelectAll()
        End If
    End Sub
End Class

''' <summary>Lookups shared by DGcombo and DGcomboColumn.</summary>
Friend NotInheritable Class DGiskanje

    ''' <summary>Global connection named by SQLcn: OD/WOD -> ocnod, WIS -> ocnwis, GK -> ocngk, empty -> ocnPART.</summary>
    Shared Function Povezava(sqlcn As String) As Object
        Select Case UCase(Trim(sqlcn))
            Case "" : Return WNDATA.ocnPART
            Case "WIS" : Return WNDATA.ocnwis
            Case "GK" : Return WNDATA.ocngk
            Case Else : Return WNDATA.ocnod
        End Select
    End Function

    Private Shared Function Vstavi(sql As String, t As String) As String
        Return Replace(sql, "#Text#", t.Replace("'", "''"), , , CompareMethod.Text)
    End Function

    ''' <summary>SQLcn "DT,Oznaka,Opis": the list is SQLdropdown itself, "code,name/code,name".</summary>
    Private Shared Function Seznam(sqlcn As String, sqldropdown As String) As DataTable
        Dim imena = sqlcn.Split(","c)
        Dim dt As New DataTable
        For i = 1 To imena.Length - 1
            dt.Columns.Add(imena(i).Trim)
        Next
        For Each vrsta In sqldropdown.Split("/"c)
            If vrsta.Trim <> "" Then dt.Rows.Add(vrsta.Split(New Char() {","c}, dt.Columns.Count))
        Next
        Return dt
    End Function

    Private Shared Function JeSeznam(sqlcn As String) As Boolean
        Return UCase(Trim(sqlcn)).StartsWith("DT,")
    End Function

    ''' <summary>Row found by SQLvalid for the code t (col 0 code, col 1 name, more columns follow), or Nothing.</summary>
    Shared Function Najdi(cn As Object, sqlcn As String, sqldropdown As String, sqlvalid As String, t As String) As DataRow
        If JeSeznam(sqlcn) Then
            For Each r As DataRow In Seznam(sqlcn, sqldropdown).Rows
                If String.Equals(vbmir.Fnc(r(0)).Trim, t, StringComparison.OrdinalIgnoreCase) Then Return r
            Next
            Return Nothing
        End If
        Dim dt As DataTable = Beri(cn, Vstavi(sqlvalid, t))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>The rows of sql, or Nothing when there is no connection or the query fails.</summary>
    Private Shared Function Beri(cn As Object, sql As String) As DataTable
        If cn Is Nothing Then Return Nothing
        Try
            Return WNDATA.getdt(cn, sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rows of the drop-down list for the typed text: none -> all; a number -> SQLwherenum;
    ''' up to two characters -> sqlwherestringdo2; longer -> sqlwherestring.
    ''' </summary>
    Shared Function Vrstice(cn As Object, sqlcn As String, sqldropdown As String, wherenum As String, wherestring As String, wherestringdo2 As String, t As String) As DataTable
        If JeSeznam(sqlcn) Then Return Seznam(sqlcn, sqldropdown)
        If sqldropdown = "" Then Return Nothing
        Dim pogoj As String = ""
        If t <> "" Then pogoj = If(IsNumeric(t) AndAlso wherenum > "", wherenum, If(t.Length <= 2 AndAlso wherestringdo2 > "", wherestringdo2, wherestring))
        Dim sql As String = sqldropdown.Trim
        If pogoj > "" Then
            Dim ureditev As String = ""
            Dim i = sql.IndexOf(" order by ", StringComparison.OrdinalIgnoreCase)
            If i >= 0 Then ureditev = sql.Substring(i) : sql = sql.Substring(0, i)
            If pogoj.IndexOf("order by", StringComparison.OrdinalIgnoreCase) >= 0 Then ureditev = ""
            sql &= If(sql.IndexOf(" where ", StringComparison.OrdinalIgnoreCase) >= 0, " and ", " where ") & Vstavi(pogoj, t) & ureditev
        End If
        Dim dt As DataTable = Beri(cn, sql)
        If (dt Is Nothing OrElse dt.Rows.Count = 0) AndAlso pogoj > "" Then dt = Beri(cn, sqldropdown)
        Return dt
    End Function

    ''' <summary>Shows the list under the control; the row picked, or Nothing.</summary>
    Shared Function Izberi(ctl As Control, cn As Object, sqlcn As String, sqldropdown As String, wherenum As String, wherestring As String, wherestringdo2 As String, t As String, colsizes As String, sirina As Single) As DataRow
        Dim dt = Vrstice(cn, sqlcn, sqldropdown, wherenum, wherestring, wherestringdo2, t)
        If dt Is Nothing Then Return Nothing
        Using f As New DGseznam(dt, colsizes)
            f.Width = If(sirina > 0, CInt(sirina), Math.Max(ctl.Width, 300))
            f.Location = ctl.PointToScreen(New Point(0, ctl.Height))
            If f.ShowDialog(ctl.FindForm) = DialogResult.OK Then Return f.Izbrana
        End Using
        Return Nothing
    End Function
End Class

''' <summary>Drop-down list: Enter or double click picks the row, Esc or leaving closes.</summary>
Friend Class DGseznam
    Inherits Form

    Private WithEvents dg As New DataGridView
    Private sirine As String
    Public Izbrana As DataRow

    Sub New(dt As DataTable, colsizes As String)
        FormBorderStyle = FormBorderStyle.FixedSingle
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        KeyPreview = True
        Height = 250
        sirine = If(colsizes, "")
        dg.Dock = DockStyle.Fill
        dg.ReadOnly = True
        dg.AllowUserToAddRows = False
        dg.AllowUserToDeleteRows = False
        dg.RowHeadersVisible = False
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.MultiSelect = False
        Controls.Add(dg)
        dg.DataSource = dt
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim s = sirine.Split(","c)
        For i = 0 To Math.Min(s.Length, dg.Columns.Count) - 1
            If s(i).Trim.ToLower = "fill" Then
                dg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ElseIf Val(s(i)) > 0 Then
                dg.Columns(i).Width = CInt(Val(s(i)))
            End If
        Next
    End Sub

    Private Sub Izberi()
        If dg.CurrentRow IsNot Nothing Then
            Izbrana = DirectCast(dg.CurrentRow.DataBoundItem, DataRowView).Row
            DialogResult = DialogResult.OK
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then Izberi() : e.Handled = True
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
        MyBase.OnKeyDown(e)
    End Sub

    Private Sub dg_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        If e.RowIndex >= 0 Then Izberi()
    End Sub

    Protected Overrides Sub OnDeactivate(e As EventArgs)
        MyBase.OnDeactivate(e)
        If DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
    End Sub
End Class
