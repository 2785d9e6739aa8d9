' Stand-in for System.Data.OleDb (Jet / Access through OLE DB) over SQLite, built into the program
' only off Windows; see OleDbConnection.vb. This file turns the Jet SQL the program sends into
' SQLite SQL, token by token (text in quotes and [names] is never touched):
'   #m/d/yyyy[ h:mm:ss]#            -> 'yyyy-MM-dd HH:mm:ss' (the one stored date form)
'   datevalue('text')               -> the same literal (text read in the current culture)
'   isnull(x) / isnull(x,y)         -> ((x) IS NULL) / ifnull(x,y);  iif(c,a,b) is SQLite's own
'   year(x) month(x) day(x)         -> CAST(strftime('%Y',x) AS INTEGER) ...
'   left(x,n) right(x,n) mid(x,s,n) -> substr(x,1,n) substr(x,-(n)) substr(x,s,n)
'   SELECT [DISTINCT] TOP n ...     -> SELECT ... LIMIT n (at the end of that select)
'   DELETE * FROM                   -> DELETE FROM;   @@IDENTITY -> last_insert_rowid()
'   CREATE TABLE ... COUNTER        -> INTEGER (with the one-column primary key, SQLite's autonumber)
'   CREATE/ALTER TABLE ... TEXT(n), MEMO -> TEXT(n) COLLATE NOCASE (Jet compares text in any case)
'   a & b                           -> a || b
'   a + b                           -> a || b when a or b is a quoted text ('x' + b), else +
'   =true =false <>true <>false     -> <>0 =0 =0 <>0 (=1 / =0 after SET), because Jet keeps -1
'   @name and ? markers             -> @p1, @p2 ... in order of first appearance (Markers).
' Bare yes/no conditions (where aktiven, where true) and [names] work in SQLite as they are.
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Enum K
            Space
            Text
            Name
            Number
            Marker
            JetDate
            Other
        End Enum

        Private Structure Tok
            Public Kind As K
            Public S As String
            Public Function Is_(word As String) As Boolean
                Return Kind = K.Name AndAlso String.Equals(S, word, StringComparison.OrdinalIgnoreCase)
            End Function
        End Structure

        ''' <summary>SQLite text of the command.</summary>
        Public ReadOnly Sql As String
        ''' <summary>Parameter markers as written ("@name" or "?"), one per @pN in Sql.</summary>
        Public ReadOnly Markers As New List(Of String)

        Private ReadOnly _t As New List(Of Tok)
        Private Shared ReadOnly Functions As String() = {"isnull", "year", "month", "day", "left", "right", "mid", "datevalue"}

        Public Sub New(jet As String)
            Lex(jet.Trim().TrimEnd(";"c))
            Sql = Emit(0, _t.Count)
        End Sub

        Private Sub Lex(s As String)
            Dim i = 0
            While i < s.Length
                Dim c = s(i), j = i + 1, kind = K.Other
                If Char.IsWhiteSpace(c) Then
                    kind = K.Space
                    While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                ElseIf c = "'"c OrElse c = """"c Then
                    kind = K.Text
                    While j < s.Length
                        If s(j) = c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = c Then j += 1 Else Exit While
                        End If
                        j += 1
                    End While
                    j = Math.Min(j + 1, s.Length)
                ElseIf c = "["c Then
                    kind = K.Name
                    j = s.IndexOf("]"c, i) + 1
                    If j = 0 Then j = s.Length
                ElseIf c = "#"c AndAlso s.IndexOf("#"c, i + 1) > 0 Then
                    kind = K.JetDate
                    j = s.IndexOf("#"c, i + 1) + 1
                ElseIf c = "@"c AndAlso j < s.Length AndAlso s(j) = "@"c Then
                    kind = K.Name
                    j += 1
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c) : j += 1 : End While
                ElseIf c = "@"c OrElse c = "?"c Then
                    kind = K.Marker
                    If c = "@"c Then
                        While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c) : j += 1 : End While
                    End If
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < s.Length AndAlso Char.IsDigit(s(j))) Then
                    kind = K.Number
                    While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    kind = K.Name
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c) : j += 1 : End While
                ElseIf j < s.Length AndAlso {"<>", "<=", ">=", "!=", "||"}.Contains(s.Substring(i, 2)) Then
                    j += 1
                End If
                _t.Add(New Tok With {.Kind = kind, .S = s.Substring(i, j - i)})
                i = j
            End While
        End Sub

        ''' <summary>Index of the next token that is not space, from i (or hi).</summary>
        Private Function NextSig(i As Integer, hi As Integer) As Integer
            While i < hi AndAlso _t(i).Kind = K.Space : i += 1 : End While
            Return i
        End Function

        Private Function PrevSig(i As Integer, lo As Integer) As Integer
            i -= 1
            While i >= lo AndAlso _t(i).Kind = K.Space : i -= 1 : End While
            Return i
        End Function

        ''' <summary>Index of the ")" that closes the "(" at i.</summary>
        Private Function Closing(i As Integer, hi As Integer) As Integer
            Dim depth = 0
            For j = i To hi - 1
                If _t(j).S = "(" Then depth += 1
                If _t(j).S = ")" Then depth -= 1
                If depth = 0 Then Return j
            Next
            Return hi
        End Function

        ''' <summary>Translated text of the tokens lo..hi-1 (one level of parentheses).</summary>
        Private Function Emit(lo As Integer, hi As Integer) As String
            Dim sb As New StringBuilder()
            Dim limit As String = Nothing, inSet = False
            Dim i = lo
            While i < hi
                Dim t = _t(i)
                Dim nx = NextSig(i + 1, hi), pv = PrevSig(i, lo)
                If t.S = "(" Then
                    Dim e = Closing(i, hi)
                    sb.Append("(").Append(Emit(i + 1, e)).Append(If(e < hi, ")", ""))
                    i = e + 1
                    Continue While
                End If
                If t.Kind = K.Name AndAlso nx < hi AndAlso _t(nx).S = "(" AndAlso Functions.Contains(t.S.ToLowerInvariant()) Then
                    Dim e = Closing(nx, hi)
                    Dim call_ = JetFunction(t.S.ToLowerInvariant(), Args(nx + 1, e))
                    If call_ IsNot Nothing Then
                        sb.Append(call_)
                        i = e + 1
                        Continue While
                    End If
                End If
                Select Case t.Kind
                    Case K.JetDate
                        sb.Append(DateLiteral(t.S.Trim("#"c), CultureInfo.InvariantCulture))
                    Case K.Marker
                        Dim n = If(t.S = "?", -1, Markers.FindIndex(Function(m) String.Equals(m, t.S, StringComparison.OrdinalIgnoreCase)))
                        If n < 0 Then
                            Markers.Add(t.S)
                            n = Markers.Count - 1
                        End If
                        sb.Append("@p").Append(n + 1)
                    Case Else
                        If t.Is_("@@identity") Then
                            sb.Append("last_insert_rowid()")
                        ElseIf t.Is_("counter") AndAlso _t(NextSig(0, _t.Count)).Is_("create") Then
                            sb.Append("INTEGER") ' an autonumber: SQLite numbers a one-column INTEGER key itself
                        ElseIf (t.Is_("text") OrElse t.Is_("memo")) AndAlso (_t(NextSig(0, _t.Count)).Is_("create") OrElse _t(NextSig(0, _t.Count)).Is_("alter")) Then
                            Dim e = If(nx < hi AndAlso _t(nx).S = "(", Closing(nx, hi), i)
                            sb.Append("TEXT").Append(If(e > i, "(" & Emit(nx + 1, e) & ")", "")).Append(" COLLATE NOCASE")
                            i = e
                        ElseIf t.S = "*" AndAlso pv >= lo AndAlso _t(pv).Is_("delete") Then
                            ' DELETE * FROM
                        ElseIf t.Is_("top") AndAlso nx < hi AndAlso _t(nx).Kind = K.Number AndAlso pv >= lo AndAlso (_t(pv).Is_("select") OrElse _t(pv).Is_("distinct")) Then
                            limit = _t(nx).S
                            i = nx
                        ElseIf t.S = "&" OrElse (t.S = "+" AndAlso ((pv >= lo AndAlso _t(pv).Kind = K.Text) OrElse (nx < hi AndAlso _t(nx).Kind = K.Text))) Then
                            sb.Append("||")
                        ElseIf (t.S = "=" OrElse t.S = "<>") AndAlso nx < hi AndAlso (_t(nx).Is_("true") OrElse _t(nx).Is_("false")) Then
                            Dim yes = _t(nx).Is_("true") = (t.S = "=")
                            sb.Append(If(inSet, "=" & If(yes, "1", "0"), If(yes, "<>0", "=0")))
                            i = nx
                        Else
                            If t.Is_("set") Then inSet = True
                            If t.Is_("where") Then inSet = False
                            sb.Append(t.S)
                        End If
                End Select
                i += 1
            End While
            If limit IsNot Nothing Then sb.Append(" LIMIT ").Append(limit)
            Return sb.ToString()
        End Function

        ''' <summary>The translated arguments of a call whose parentheses hold lo..hi-1.</summary>
        Private Function Args(lo As Integer, hi As Integer) As List(Of String)
            Dim list As New List(Of String)
            Dim start = lo, depth = 0
            For j = lo To hi
                If j = hi OrElse (depth = 0 AndAlso _t(j).S = ",") Then
                    list.Add(Emit(start, j))
                    start = j + 1
                ElseIf _t(j).S = "(" Then
                    depth += 1
                ElseIf _t(j).S = ")" Then
                    depth -= 1
                End If
            Next
            Return list
        End Function

        ''' <summary>SQLite text for a Jet function, or Nothing to keep the call as it is.</summary>
        Private Function JetFunction(name As String, a As List(Of String)) As String
            Select Case name & "/" & a.Count
                Case "isnull/1" : Return "((" & a(0) & ") IS NULL)"
                Case "isnull/2" : Return "ifnull(" & a(0) & "," & a(1) & ")"
                Case "year/1" : Return "CAST(strftime('%Y'," & a(0) & ") AS INTEGER)"
                Case "month/1" : Return "CAST(strftime('%m'," & a(0) & ") AS INTEGER)"
                Case "day/1" : Return "CAST(strftime('%d'," & a(0) & ") AS INTEGER)"
                Case "left/2" : Return "substr(" & a(0) & ",1," & a(1) & ")"
                Case "right/2" : Return "substr(" & a(0) & ",-(" & a(1) & "))"
                Case "mid/2", "mid/3" : Return "substr(" & String.Join(",", a) & ")"
                Case "datevalue/1"
                    Dim s = a(0).Trim()
                    If s.Length >= 2 AndAlso s.StartsWith("'") AndAlso s.EndsWith("'") Then
                        Return DateLiteral(s.Substring(1, s.Length - 2), CultureInfo.CurrentCulture, True)
                    End If
                    Return "(substr(" & s & ",1,10)||' 00:00:00')"
            End Select
            Return Nothing
        End Function

        ''' <summary>A date in the stored form, read as Jet reads it (#...# in US order).</summary>
        Private Shared Function DateLiteral(s As String, culture As CultureInfo, Optional dateOnly As Boolean = False) As String
            Dim d As Date
            If Not Date.TryParse(s, culture, DateTimeStyles.AllowWhiteSpaces, d) Then
                Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d)
            End If
            If dateOnly Then d = d.Date
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function
    End Class

End Namespace
