' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.
' SheetView keeps a sheet's cells, header, sizes, active cell and selection, so it works
' without a control; the FpSpread it is in (Owner) mirrors each change onto its grid.

Public Class SheetView
    Private Const NewRowCount As Integer = 10
    Private Const NewColumnCount As Integer = 5
    Private Const NewColumnWidth As Single = 60
    Private Const NewRowHeaderWidth As Single = 40
    Private Const NewRowHeight As Single = 20

    Friend Owner As FpSpread
    Friend ReadOnly CellBlock As CellBlock
    Friend ReadOnly HeaderBlock As CellBlock
    Friend DefaultColumn As Column
    Friend RowHeaderColumn As Column
    Private _columnList As New List(Of Column)
    Private _defaultRow As Row
    Private ReadOnly _columns As ColumnCollection
    Private ReadOnly _rows As RowCollection
    Private ReadOnly _columnHeader As SheetColumnHeader
    Private ReadOnly _models As SheetModels
    Private ReadOnly _selection As New Model.SelectionModel()
    Private _rowCount As Integer
    Private _columnCount As Integer
    Private _columnHeaderRowCount As Integer
    Private _activeRow As Integer
    Private _activeColumn As Integer

    Public Property OperationMode As OperationMode
    ''' <summary>Held only: no cell here is locked, so protection changes nothing.</summary>
    Public Property Protect As Boolean

    Public Sub New()
        CellBlock = New CellBlock(Me, False)
        HeaderBlock = New CellBlock(Me, True)
        _columns = New ColumnCollection(Me)
        _rows = New RowCollection(Me)
        _columnHeader = New SheetColumnHeader(Me)
        _models = New SheetModels(_selection)
        Reset()
    End Sub

    ''' <summary>Back to a new sheet: default size, one header row, no texts or formats.</summary>
    Public Sub Reset()
        _rowCount = NewRowCount
        _columnCount = NewColumnCount
        _columnHeaderRowCount = 1
        CellBlock.Clear()
        CellBlock.Resize(_rowCount, _columnCount)
        HeaderBlock.Clear()
        HeaderBlock.Resize(_columnHeaderRowCount, _columnCount)
        DefaultColumn = New Column(Me, NewColumnWidth, True)
        RowHeaderColumn = New Column(Me, NewRowHeaderWidth, False)
        _defaultRow = New Row(Me)
        _defaultRow.SetValues(NewRowHeight, True)
        _columnList = New List(Of Column)
        ResizeColumnList()
        OperationMode = OperationMode.Normal
        Protect = False
        _activeRow = 0
        _activeColumn = 0
        _selection.SetRange(0, 0, 0, 0)
        SheetChanged()
    End Sub

    Public Property ColumnHeaderRowCount As Integer
        Get
            Return _columnHeaderRowCount
        End Get
        Set(ByVal value As Integer)
            _columnHeaderRowCount = Math.Max(0, value)
            HeaderBlock.Resize(_columnHeaderRowCount, _columnCount)
            SheetChanged()
        End Set
    End Property

    Public Property ColumnCount As Integer
        Get
            Return _columnCount
        End Get
        Set(ByVal value As Integer)
            _columnCount = Math.Max(0, value)
            CellBlock.Resize(_rowCount, _columnCount)
            HeaderBlock.Resize(_columnHeaderRowCount, _columnCount)
            ResizeColumnList()
            SheetChanged()
        End Set
    End Property

    Public Property RowCount As Integer
        Get
            Return _rowCount
        End Get
        Set(ByVal value As Integer)
            _rowCount = Math.Max(0, value)
            CellBlock.Resize(_rowCount, _columnCount)
            SheetChanged()
        End Set
    End Property

    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Cell
        Get
            Return New Cell(CellBlock, row, column)
        End Get
    End Property

    Public ReadOnly Property ColumnHeader As SheetColumnHeader
        Get
            Return _columnHeader
        End Get
    End Property

    Public ReadOnly Property Columns As ColumnCollection
        Get
            Return _columns
        End Get
    End Property

    Public ReadOnly Property Rows As RowCollection
        Get
            Return _rows
        End Get
    End Property

    Public ReadOnly Property Models As SheetModels
        Get
            Return _models
        End Get
    End Property

    Public ReadOnly Property ActiveRowIndex As Integer
        Get
            Return _activeRow
        End Get
    End Property

    Public ReadOnly Property ActiveColumnIndex As Integer
        Get
            Return _activeColumn
        End Get
    End Property

    ''' <summary>Makes (row, column) the active cell; the selection shrinks to it.</summary>
    Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
        _activeRow = row
        _activeColumn = column
        _selection.SetRange(row, column, row, column)
        If Owner IsNot Nothing Then Owner.SelectionChanged(Me)
    End Sub

    ''' <summary>Selects rowCount × columnCount cells from (row, column); the active cell stays.</summary>
    Public Sub AddSelection(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
        _selection.SetRange(row, column, row + rowCount - 1, column + columnCount - 1)
        If Owner IsNot Nothing Then Owner.SelectionChanged(Me)
    End Sub

    ''' <summary>Inserts count blank rows before row index (index = RowCount appends).</summary>
    Public Sub AddRows(ByVal index As Integer, ByVal count As Integer)
        If count <= 0 Then Exit Sub
        index = Math.Max(0, Math.Min(index, _rowCount))
        CellBlock.InsertRows(index, count)
        _rowCount += count
        SheetChanged()
    End Sub

    ''' <summary>Removes count rows from row index; the rows below move up.</summary>
    Public Sub RemoveRows(ByVal index As Integer, ByVal count As Integer)
        If index < 0 OrElse index >= _rowCount Then Exit Sub
        count = Math.Min(count, _rowCount - index)
        If count <= 0 Then Exit Sub
        CellBlock.RemoveRows(index, count)
        _rowCount -= count
        SheetChanged()
    End Sub

    ''' <summary>
    ''' Puts the selected cells' texts on the clipboard: a tab between cells, CRLF after each row.
    ''' </summary>
    Public Sub ClipboardCopy(ByVal options As ClipboardCopyOptions)
        Dim r1 As Integer = Math.Max(0, Math.Min(_selection.AnchorRow, _selection.LeadRow))
        Dim r2 As Integer = Math.Min(_rowCount - 1, Math.Max(_selection.AnchorRow, _selection.LeadRow))
        Dim c1 As Integer = Math.Max(0, Math.Min(_selection.AnchorColumn, _selection.LeadColumn))
        Dim c2 As Integer = Math.Min(_columnCount - 1, Math.Max(_selection.AnchorColumn, _selection.LeadColumn))
        Dim text As New System.Text.StringBuilder()
        For r As Integer = r1 To r2
            For c As Integer = c1 To c2
                If c > c1 Then text.Append(vbTab)
                text.Append(Cells(r, c).Text)
            Next c
            text.Append(vbCrLf)
        Next r
        If text.Length > 0 Then
            Clipboard.SetText(text.ToString())
        Else
            Clipboard.Clear()
        End If
    End Sub

    Friend ReadOnly Property DefaultRow As Row
        Get
            Return _defaultRow
        End Get
    End Property

    Friend ReadOnly Property Selection As Model.SelectionModel
        Get
            Return _selection
        End Get
    End Property

    ''' <summary>Column index, or Nothing outside the sheet.</summary>
    Friend Function ColumnAt(ByVal index As Integer) As Column
        If index < 0 OrElse index >= _columnList.Count Then Return Nothing
        Return _columnList(index)
    End Function

    ''' <summary>The user moved to a cell in the grid; one cell selected means the selection is it.</summary>
    Friend Sub SetActiveFromGrid(ByVal row As Integer, ByVal column As Integer, ByVal oneCellSelected As Boolean)
        _activeRow = row
        _activeColumn = column
        If oneCellSelected Then _selection.SetRange(row, column, row, column)
    End Sub

    Friend Sub SetSelectionFromGrid(ByVal row1 As Integer, ByVal column1 As Integer, ByVal row2 As Integer, ByVal column2 As Integer)
        _selection.SetRange(row1, column1, row2, column2)
    End Sub

    Friend Sub LayoutChanged()
        If Owner IsNot Nothing Then Owner.LayoutChanged(Me)
    End Sub

    Private Sub SheetChanged()
        If Owner IsNot Nothing Then Owner.SheetChanged(Me)
    End Sub

    Private Sub ResizeColumnList()
        If _columnList.Count > _columnCount Then _columnList.RemoveRange(_columnCount, _columnList.Count - _columnCount)
        Do While _columnList.Count < _columnCount
            _columnList.Add(New Column(Me))
        Loop
    End Sub
End Class

''' <summary>The sheet's column header: its cells (ColumnHeaderRowCount rows) and column widths.</summary>
Public Class SheetColumnHeader
    Private ReadOnly _sheet As SheetView

    Friend Sub New(ByVal sheet As SheetView)
        _sheet = sheet
    End Sub

    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Cell
        Get
            Return New Cell(_sheet.HeaderBlock, row, column)
        End Get
    End Property

    ''' <summary>The sheet's column index; index -1 is the row header.</summary>
    Public ReadOnly Property Columns(ByVal index As Integer) As Column
        Get
            If index = -1 Then Return _sheet.RowHeaderColumn
            Return _sheet.Columns(index)
        End Get
    End Property
End Class

''' <summary>Columns(i) and the default every column takes what it has not set itself.</summary>
Public Class ColumnCollection
    Private ReadOnly _sheet As SheetView

    Friend Sub New(ByVal sheet As SheetView)
        _sheet = sheet
    End Sub

    ''' <summary>Outside the sheet: a loose column whose settings go nowhere.</summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Column
        Get
            Dim col As Column = _sheet.ColumnAt(index)
            If col Is Nothing Then col = New Column(Nothing)
            Return col
        End Get
    End Property

    Public ReadOnly Property [Default] As Column
        Get
            Return _sheet.DefaultColumn
        End Get
    End Property
End Class

''' <summary>Rows.Default (height, resizing) and Rows.Remove.</summary>
Public Class RowCollection
    Private ReadOnly _sheet As SheetView

    Friend Sub New(ByVal sheet As SheetView)
        _sheet = sheet
    End Sub

    Public ReadOnly Property [Default] As Row
        Get
            Return _sheet.DefaultRow
        End Get
    End Property

    ''' <summary>As SheetView.RemoveRows.</summary>
    Public Sub Remove(ByVal index As Integer, ByVal count As Integer)
        _sheet.RemoveRows(index, count)
    End Sub
End Class

''' <summary>A column's width (pixels) and whether the user may resize it.</summary>
Public Class Column
    Private ReadOnly _sheet As SheetView
    Private _width As Single?
    Private _resizable As Boolean?

    ''' <summary>A column that takes what it does not set from the sheet's default column.</summary>
    Friend Sub New(ByVal sheet As SheetView)
        _sheet = sheet
    End Sub

    ''' <summary>A column with its own values (the default column, the row header).</summary>
    Friend Sub New(ByVal sheet As SheetView, ByVal width As Single, ByVal resizable As Boolean)
        _sheet = sheet
        _width = width
        _resizable = resizable
    End Sub

    Public Property Width As Single
        Get
            If _width.HasValue OrElse _sheet Is Nothing Then Return _width.GetValueOrDefault()
            Return _sheet.DefaultColumn.Width
        End Get
        Set(ByVal value As Single)
            _width = value
            If _sheet IsNot Nothing Then _sheet.LayoutChanged()
        End Set
    End Property

    Public Property Resizable As Boolean
        Get
            If _resizable.HasValue OrElse _sheet Is Nothing Then Return _resizable.GetValueOrDefault()
            Return _sheet.DefaultColumn.Resizable
        End Get
        Set(ByVal value As Boolean)
            _resizable = value
            If _sheet IsNot Nothing Then _sheet.LayoutChanged()
        End Set
    End Property
End Class

''' <summary>The rows' height (pixels) and whether the user may resize them.</summary>
Public Class Row
    Private ReadOnly _sheet As SheetView
    Private _height As Single
    Private _resizable As Boolean

    Friend Sub New(ByVal sheet As SheetView)
        _sheet = sheet
    End Sub

    Friend Sub SetValues(ByVal height As Single, ByVal resizable As Boolean)
        _height = height
        _resizable = resizable
    End Sub

    Public Property Height As Single
        Get
            Return _height
        End Get
        Set(ByVal value As Single)
            _height = value
            _sheet.LayoutChanged()
        End Set
    End Property

    Public Property Resizable As Boolean
        Get
            Return _resizable
        End Get
        Set(ByVal value As Boolean)
            _resizable = value
            _sheet.LayoutChanged()
        End Set
    End Property
End Class

''' <summary>The sheet's models; here only the selection.</summary>
Public Class SheetModels
    Private ReadOnly _selection As Model.SelectionModel

    Friend Sub New(ByVal selection As Model.SelectionModel)
        _selection = selection
    End Sub

    Public ReadOnly Property Selection As Model.SelectionModel
        Get
            Return _selection
        End Get
    End Property
End Class
