''' <summary>The same lookup box as DGcombo, under the name some forms use.</summary>
Public Class DGcombobox
    Inherits DGcombo
End Class
