Imports System.ComponentModel

''' <summary>
''' Number box: Value is read from the typed text on leaving, as the program's culture (sl-SI)
''' writes numbers ("1.234,56"), and shown again in NUMFormat.
''' </summary>
Public Class NumericTextbox
    Inherits TextBox

    Friend Shared ReadOnly Kultura As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("sl-SI")
    Private m_value As Decimal
    Private m_format As String = "#,##0.00"
    Private nastavljam, urejen As Boolean
    Public Event ValueChanged As EventHandler

    Public Sub New()
        TextAlign = HorizontalAlignment.Right
        Pokazi()
    End Sub

    Private Sub Pokazi()
        nastavljam = True
        Text = m_value.ToString(m_format, Kultura)
        nastavljam = False
        urejen = False
    End Sub

    <Bindable(True)>
    Public Property Value As Decimal
        Get
            Return m_value
        End Get
        Set(value As Decimal)
            Dim drugacna As Boolean = value <> m_value
            m_value = value
            Pokazi()
            If Not drugacna Then Return
            ' A value the code sets reaches the bound field; one the binding brings from there is there already.
            For Each b As Binding In DataBindings
                Dim m As BindingManagerBase = b.BindingManagerBase
                If m IsNot Nothing AndAlso m.Position >= 0 AndAlso vbmir.Fn(m.GetItemProperties.Find(b.BindingMemberInfo.BindingField, True).GetValue(m.Current)) <> value Then b.WriteValue()
            Next
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>The same as Value (the designers set both).</summary>
    Public Property BindValue As Decimal
        Get
            Return Value
        End Get
        Set(value As Decimal)
            Me.Value = value
        End Set
    End Property

    ''' <summary>Sets the value and writes it to the bound field at once.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property SetValue As Object
        Set(value As Object)
            Me.Value = vbmir.Fn(value)
            For Each b As Binding In DataBindings
                b.WriteValue()
            Next
        End Set
    End Property

    Public Property NUMFormat As String
        Get
            Return m_format
        End Get
        Set(value As String)
            m_format = value
            Pokazi()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If Not nastavljam Then urejen = True
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>Typed text becomes Value; a value only shown rounded by NUMFormat stays whole.</summary>
    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        Dim d As Decimal
        If Not urejen Then
        ElseIf Text.Trim = "" Then
            Value = 0
        ElseIf Decimal.TryParse(Text, Globalization.NumberStyles.Number, Kultura, d) Then
            Value = d
        Else
            Beep()
            SelectAll()
            e.Cancel = True
            Return
        End If
        MyBase.OnValidating(e)
    End Sub
End Class
