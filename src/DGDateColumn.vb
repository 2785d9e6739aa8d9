''' <summary>Grid column for dates (the designers set its format).</summary>
Public Class DGDateColumn
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        CellTemplate = New DGDateCell
    End Sub
End Class

''' <summary>
''' Cell of DGDateColumn: a date emptied is no date (the cell style's DataSourceNullValue, DBNull),
''' as .NET's grid reads it. Mono's grid reads empty text as 1. 01. 0001 and writes it after the
''' form's CellValidating has set the cell to no date (OBRACUNI's optional dates were saved so).
''' </summary>
Public Class DGDateCell
    Inherits DataGridViewTextBoxCell

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As ComponentModel.TypeConverter, ByVal valueTypeConverter As ComponentModel.TypeConverter) As Object
        If TypeOf formattedValue Is String AndAlso CStr(formattedValue).Trim = "" Then Return cellStyle.DataSourceNullValue
        Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
    End Function
End Class
