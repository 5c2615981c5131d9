' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.
' Cell is a view on one place of a sheet's cells (or of its column header's cells);
' CellBlock keeps the values, CellData one cell's values.

''' <summary>One cell of a sheet or of its column header. Outside the sheet it reads blank and ignores writes.</summary>
Public Class Cell
    Private ReadOnly _block As CellBlock
    Private ReadOnly _row As Integer
    Private ReadOnly _column As Integer

    Friend Sub New(ByVal block As CellBlock, ByVal row As Integer, ByVal column As Integer)
        _block = block
        _row = row
        _column = column
    End Sub

    Public Property Text As String
        Get
            Return Data().Text
        End Get
        Set(ByVal value As String)
            Edit(Sub(d) d.Text = If(value, ""))
        End Set
    End Property

    Public Property BackColor As Color
        Get
            Return Data().BackColor
        End Get
        Set(ByVal value As Color)
            Edit(Sub(d) d.BackColor = value)
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return Data().ForeColor
        End Get
        Set(ByVal value As Color)
            Edit(Sub(d) d.ForeColor = value)
        End Set
    End Property

    ''' <summary>Nothing: the spread's font.</summary>
    Public Property Font As Font
        Get
            Return Data().Font
        End Get
        Set(ByVal value As Font)
            Edit(Sub(d) d.Font = value)
        End Set
    End Property

    Public Property HorizontalAlignment As CellHorizontalAlignment
        Get
            Return Data().HorizontalAlignment
        End Get
        Set(ByVal value As CellHorizontalAlignment)
            Edit(Sub(d) d.HorizontalAlignment = value)
        End Set
    End Property

    ''' <summary>False: Enter and Shift+Enter pass over the cell.</summary>
    Public Property CanFocus As Boolean
        Get
            Return Data().CanFocus
        End Get
        Set(ByVal value As Boolean)
            Edit(Sub(d) d.CanFocus = value)
        End Set
    End Property

    ''' <summary>Nothing: plain text.</summary>
    Public Property CellType As Global.FarPoint.Win.Spread.CellType.BaseCellType
        Get
            Return Data().CellType
        End Get
        Set(ByVal value As Global.FarPoint.Win.Spread.CellType.BaseCellType)
            Edit(Sub(d) d.CellType = value)
        End Set
    End Property

    ''' <summary>True when the cell type is read-only.</summary>
    Friend ReadOnly Property IsReadOnly As Boolean
        Get
            Return CellType IsNot Nothing AndAlso CellType.ReadOnly
        End Get
    End Property

    Private Function Data() As CellData
        Dim d As CellData = _block.Find(_row, _column)
        If d Is Nothing Then d = New CellData()
        Return d
    End Function

    Private Sub Edit(ByVal change As Action(Of CellData))
        Dim d As CellData = _block.Take(_row, _column)
        If d Is Nothing Then Exit Sub
        change(d)
        _block.Changed(_row, _column)
    End Sub
End Class

''' <summary>The values of one cell.</summary>
Friend Class CellData
    Friend Text As String = ""
    Friend BackColor As Color = Color.Empty
    Friend ForeColor As Color = Color.Empty
    Friend Font As Font
    Friend HorizontalAlignment As CellHorizontalAlignment = CellHorizontalAlignment.Left
    Friend CanFocus As Boolean = True
    Friend CellType As Global.FarPoint.Win.Spread.CellType.BaseCellType
End Class

''' <summary>Rows × columns of cells; a blank cell is Nothing until it is written.</summary>
Friend Class CellBlock
    Private ReadOnly _sheet As SheetView
    Private ReadOnly _isHeader As Boolean
    Private ReadOnly _rows As New List(Of CellData())
    Private _columnCount As Integer

    Friend Sub New(ByVal sheet As SheetView, ByVal isHeader As Boolean)
        _sheet = sheet
        _isHeader = isHeader
    End Sub

    ''' <summary>Keeps the cells inside the new size, drops the others.</summary>
    Friend Sub Resize(ByVal rowCount As Integer, ByVal columnCount As Integer)
        If columnCount <> _columnCount Then
            For i As Integer = 0 To _rows.Count - 1
                Dim cells() As CellData = _rows(i)
                ReDim Preserve cells(columnCount - 1)
                _rows(i) = cells
            Next i
            _columnCount = columnCount
        End If
        If _rows.Count > rowCount Then _rows.RemoveRange(rowCount, _rows.Count - rowCount)
        Do While _rows.Count < rowCount
            _rows.Add(New CellData(_columnCount - 1) {})
        Loop
    End Sub

    Friend Sub Clear()
        _rows.Clear()
        _columnCount = 0
    End Sub

    Friend Sub InsertRows(ByVal index As Integer, ByVal count As Integer)
        For i As Integer = 1 To count
            _rows.Insert(index, New CellData(_columnCount - 1) {})
        Next i
    End Sub

    Friend Sub RemoveRows(ByVal index As Integer, ByVal count As Integer)
        _rows.RemoveRange(index, count)
    End Sub

    ''' <summary>The cell's values, or Nothing when blank or outside.</summary>
    Friend Function Find(ByVal row As Integer, ByVal column As Integer) As CellData
        If row < 0 OrElse row >= _rows.Count OrElse column < 0 OrElse column >= _columnCount Then Return Nothing
        Return _rows(row)(column)
    End Function

    ''' <summary>The cell's values to write to, or Nothing when outside.</summary>
    Friend Function Take(ByVal row As Integer, ByVal column As Integer) As CellData
        If row < 0 OrElse row >= _rows.Count OrElse column < 0 OrElse column >= _columnCount Then Return Nothing
        If _rows(row)(column) Is Nothing Then _rows(row)(column) = New CellData()
        Return _rows(row)(column)
    End Function

    Friend Sub Changed(ByVal row As Integer, ByVal column As Integer)
        If _sheet.Owner IsNot Nothing Then _sheet.Owner.CellChanged(_sheet, _isHeader, row, column)
    End Sub
End Class
