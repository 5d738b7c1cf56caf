''' <summary>
''' A grid text cell that takes what is typed as its value, as .NET does for a cell of no value
''' type. Mono instead parses the text into the type of the value that the cell holds, so a time
''' cell would refuse "On", and bad text could not reach the checks that put the old value back.
''' </summary>
Public Class Text_Cell
    Inherits DataGridViewTextBoxCell

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Return formattedValue
    End Function
End Class
