''' <summary>Combo box item: a value, the text shown and a second description.</summary>
Public Class ValueDescriptionPair2
    Public ReadOnly Value As Object
    Public ReadOnly Description As String
    Public ReadOnly Description2 As String

    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String, ByVal NewDescription2 As String)
        Value = NewValue
        Description = NewDescription
        Description2 = NewDescription2
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
