' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.
' Cell types: a ReadOnly type stops the grid from editing the cell; NumberCellType shows
' numbers with DecimalPlaces decimals.

Namespace CellType

    ''' <summary>What the cell types share.</summary>
    Public MustInherit Class BaseCellType
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class TextCellType
        Inherits BaseCellType
    End Class

    Public Class NumberCellType
        Inherits BaseCellType

        Public Property DecimalPlaces As Integer = 2
    End Class

End Namespace
