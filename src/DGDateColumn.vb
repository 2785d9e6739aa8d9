''' <summary>Grid column for dates (the designers set its format).</summary>
Public Class DGDateColumn
    Inherits DataGridViewTextBoxColumn
End Class
