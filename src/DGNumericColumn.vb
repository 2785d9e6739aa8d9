''' <summary>Grid column for numbers (the designers set its format and alignment).</summary>
Public Class DGNumericColumn
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        CellTemplate = New DGNumericCell
    End Sub
End Class

''' <summary>
''' Cell of DGNumericColumn: the number shown (1.000,00 with the format N2) is read back as that
''' number of the bound field's type, in any number style of the cell style's culture, as .NET's
''' grid reads it. Mono's grid reads it with the field's converter, which refuses the thousands
''' separator: the cell could not be left and the filter menu on it did nothing. (Mono's cell gives
''' Object as its ValueType, so the type is taken from the bound row.)
''' </summary>
Public Class DGNumericCell
    Inherits DataGridViewTextBoxCell

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As ComponentModel.TypeConverter, ByVal valueTypeConverter As ComponentModel.TypeConverter) As Object
        Dim vrstica = TryCast(If(OwningRow Is Nothing, Nothing, OwningRow.DataBoundItem), DataRowView)
        Dim tip As Type = If(vrstica IsNot Nothing AndAlso vrstica.Row.Table.Columns.Contains(OwningColumn.DataPropertyName), vrstica.Row.Table.Columns(OwningColumn.DataPropertyName).DataType, ValueType)
        Dim stevilo As Decimal
        If tip IsNot Nothing AndAlso Type.GetTypeCode(tip) >= TypeCode.SByte AndAlso Type.GetTypeCode(tip) <= TypeCode.Decimal AndAlso TypeOf formattedValue Is String AndAlso
           Decimal.TryParse(CStr(formattedValue), Globalization.NumberStyles.Any, If(cellStyle.FormatProvider, Globalization.CultureInfo.CurrentCulture), stevilo) Then Return Convert.ChangeType(stevilo, tip)
        Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
    End Function
End Class
