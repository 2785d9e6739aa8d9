Imports System.ComponentModel

''' <summary>
''' Date box that may be empty: Value is a Date or Nothing. Typed text is read on leaving
''' ("1.3.2024", "1.3." = this year); a date outside Mindate..Maxdate or no date is refused.
''' </summary>
Public Class UCdate
    Inherits UserControl

    Private WithEvents txt As New TextBox
    Private m_value As Object
    Public Event ValueChanged As EventHandler

    Public Property Mindate As Date = New Date(1900, 1, 1)
    Public Property Maxdate As Date = New Date(2900, 1, 1)

    Public Sub New()
        txt.Dock = DockStyle.Fill
        Controls.Add(txt)
        Size = New Size(100, 21)
    End Sub

    ''' <summary>The date, or Nothing when empty (DBNull is taken as empty).</summary>
    <Bindable(True)>
    Public Property Value As Object
        Get
            Return m_value
        End Get
        Set(value As Object)
            If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso Trim(value) = "") Then
                value = Nothing
            Else
                value = CDate(value).Date
            End If
            Dim drugacna As Boolean = Not Object.Equals(value, m_value)
            m_value = value
            txt.Text = If(m_value Is Nothing, "", Format(m_value, "dd.MM.yyyy"))
            If drugacna Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>Sets the date and writes it to the bound field at once.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property SetValue As Object
        Set(value As Object)
            Me.Value = value
            For Each b As Binding In DataBindings
                b.WriteValue()
            Next
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overrides Property Text As String
        Get
            Return txt.Text
        End Get
        Set(value As String)
            txt.Text = value
        End Set
    End Property

    Public Property textbackcolor As Color
        Get
            Return txt.BackColor
        End Get
        Set(value As Color)
            txt.BackColor = value
        End Set
    End Property

    Public Property textforecolor As Color
        Get
            Return txt.ForeColor
        End Get
        Set(value As Color)
            txt.ForeColor = value
        End Set
    End Property

    Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txt.TextChanged
        OnTextChanged(e)
    End Sub

    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt.KeyDown
        OnKeyDown(e)
    End Sub

    ''' <summary>Reads the typed text; False when it is no date in range.</summary>
    Private Function Preberi() As Boolean
        Dim t As String = txt.Text.Trim
        If t = "" Then Value = Nothing : Return True
        If t.EndsWith(".") AndAlso t.Split("."c).Length = 3 Then t &= Today.Year
        Dim d As Date
        If Not Date.TryParse(t, NumericTextbox.Kultura, Globalization.DateTimeStyles.None, d) Then Return False
        If d < Mindate OrElse d > Maxdate Then Return False
        Value = d
        Return True
    End Function

    ''' <summary>Focused, the own text box is activated, not a box outside that Mono left as active (vbmir.AktivirajLastno).</summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = 7 AndAlso Not AktivirajLastno(Me, txt) Then Return ' WM_SETFOCUS
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        If Not Preberi() Then
            Beep()
            txt.SelectAll()
            e.Cancel = True
        Else
            MyBase.OnValidating(e)
        End If
    End Sub
End Class
