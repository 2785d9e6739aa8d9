''' <summary>Grid column for numbers (the designers set its format and alignment).</summary>
Public Class DGNumericColumn
    Inherits DataGridViewTextBoxColumn
End Class
