' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.
' FpSpread shows its active SheetView on a docked DataGridView. The sheet keeps the data;
' the grid mirrors it, and the user's edits, moves and selections go back into the sheet.

''' <summary>The spreadsheet control. Give it its sheet with Sheets.Add(sheet).</summary>
Public Class FpSpread
    Inherits Control

    Private WithEvents Grid As New SpreadGrid()
    Private ReadOnly _sheets As SheetViewCollection
    Private ReadOnly _focusedMap As New InputMap()
    Private ReadOnly _editingMap As New InputMap()
    Private _editModeReplace As Boolean = True
    Private _syncing As Boolean         ' True while the grid is being set from the sheet
    Private _gridReady As Boolean       ' the grid has its window and shows the sheet's active cell

    ''' <summary>Raised after the user has changed cells: a cell's text by editing, or a paste.</summary>
    Public Event Change(ByVal sender As Object, ByVal e As SheetViewEventArgs)

    Public Sub New()
        _sheets = New SheetViewCollection(Me)
        Grid.Dock = DockStyle.Fill
        Grid.AllowUserToAddRows = False
        Grid.AllowUserToDeleteRows = False
        Grid.AllowUserToOrderColumns = False
        Grid.SelectionMode = DataGridViewSelectionMode.CellSelect
        Grid.MultiSelect = True
        Grid.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        Grid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Grid.EnableHeadersVisualStyles = False
        Grid.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Controls.Add(Grid)
    End Sub

    Public ReadOnly Property Sheets As SheetViewCollection
        Get
            Return _sheets
        End Get
    End Property

    ''' <summary>The first sheet added (Nothing before one is).</summary>
    Public ReadOnly Property ActiveSheet As SheetView
        Get
            Return _sheets.First()
        End Get
    End Property

    ''' <summary>Columns in the row header: one.</summary>
    Public ReadOnly Property RowHeaderColumnSpan As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>True: a cell goes into editing as soon as it becomes active.</summary>
    Public Property EditModePermanent As Boolean
        Get
            Return Grid.EditMode = DataGridViewEditMode.EditOnEnter
        End Get
        Set(ByVal value As Boolean)
            Grid.EditMode = If(value, DataGridViewEditMode.EditOnEnter, DataGridViewEditMode.EditOnKeystrokeOrF2)
        End Set
    End Property

    ''' <summary>Held only: typing into a cell always replaces its text here.</summary>
    Public Property EditModeReplace As Boolean
        Get
            Return _editModeReplace
        End Get
        Set(ByVal value As Boolean)
            _editModeReplace = value
        End Set
    End Property

    ''' <summary>
    ''' WhenFocused: keys while no cell is being edited; WhenAncestorOfFocused: keys while one is.
    ''' A keystroke in the map runs its action instead of the grid's own handling.
    ''' </summary>
    Public Function GetInputMap(ByVal mode As InputMapMode) As InputMap
        If mode = InputMapMode.WhenAncestorOfFocused Then Return _editingMap
        Return _focusedMap
    End Function

#Region "Mirroring the sheet onto the grid"
    ''' <summary>Size, texts, header or rows changed: the grid is built again.</summary>
    Friend Sub SheetChanged(ByVal sheet As SheetView)
        If sheet IsNot ActiveSheet Then Exit Sub
        _syncing = True
        Try
            Grid.Rows.Clear()
            Grid.ColumnCount = sheet.ColumnCount
            For Each col As DataGridViewColumn In Grid.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next col
            If sheet.ColumnCount > 0 Then
                Grid.RowTemplate.Height = RowHeight(sheet)
                Grid.RowCount = sheet.RowCount
                For r As Integer = 0 To sheet.RowCount - 1
                    For c As Integer = 0 To sheet.ColumnCount - 1
                        Grid.Rows(r).Cells(c).Value = sheet.Cells(r, c).Text
                    Next c
                Next r
            End If
            ShowLayout(sheet)
            ShowHeader(sheet)
            ShowSelection(sheet)
        Finally
            _syncing = False
        End Try
    End Sub

    Friend Sub LayoutChanged(ByVal sheet As SheetView)
        If sheet Is ActiveSheet Then ShowLayout(sheet)
    End Sub

    Friend Sub SelectionChanged(ByVal sheet As SheetView)
        If sheet IsNot ActiveSheet Then Exit Sub
        _syncing = True
        Try
            ShowSelection(sheet)
        Finally
            _syncing = False
        End Try
    End Sub

    Friend Sub CellChanged(ByVal sheet As SheetView, ByVal isHeader As Boolean, ByVal row As Integer, ByVal column As Integer)
        If sheet IsNot ActiveSheet Then Exit Sub
        If isHeader Then
            ShowHeader(sheet)
        ElseIf row < Grid.RowCount AndAlso column < Grid.ColumnCount Then
            Grid.Rows(row).Cells(column).Value = sheet.Cells(row, column).Text
            Grid.InvalidateCell(column, row)
        End If
    End Sub

    Private Shared Function RowHeight(ByVal sheet As SheetView) As Integer
        Return Math.Max(4, CInt(sheet.Rows.Default.Height))
    End Function

    Private Sub ShowLayout(ByVal sheet As SheetView)
        Dim headerWidth As Integer = CInt(sheet.ColumnHeader.Columns(-1).Width)
        Grid.RowHeadersVisible = headerWidth > 0
        If headerWidth > 0 Then Grid.RowHeadersWidth = Math.Max(4, headerWidth)
        For c As Integer = 0 To Grid.ColumnCount - 1
            Grid.Columns(c).Width = Math.Max(Grid.Columns(c).MinimumWidth, CInt(sheet.Columns(c).Width))
            Grid.Columns(c).Resizable = If(sheet.Columns(c).Resizable, DataGridViewTriState.True, DataGridViewTriState.False)
        Next c
        Grid.AllowUserToResizeRows = sheet.Rows.Default.Resizable
        Dim height As Integer = RowHeight(sheet)
        Grid.RowTemplate.Height = height
        For Each gridRow As DataGridViewRow In Grid.Rows
            If gridRow.Height <> height Then gridRow.Height = height
        Next gridRow
        Grid.ColumnHeadersHeight = Math.Max(1, sheet.ColumnHeaderRowCount) * height
    End Sub

    ''' <summary>The header rows' texts, one line each, and the first row's colours and font.</summary>
    Private Sub ShowHeader(ByVal sheet As SheetView)
        Grid.ColumnHeadersVisible = sheet.ColumnHeaderRowCount > 0
        For c As Integer = 0 To Grid.ColumnCount - 1
            Dim lines As New List(Of String)
            For r As Integer = 0 To sheet.ColumnHeaderRowCount - 1
                lines.Add(sheet.ColumnHeader.Cells(r, c).Text)
            Next r
            Dim headerCell As DataGridViewColumnHeaderCell = Grid.Columns(c).HeaderCell
            headerCell.Value = String.Join(vbCrLf, lines)
            Dim first As Cell = sheet.ColumnHeader.Cells(0, c)
            headerCell.Style.BackColor = first.BackColor
            headerCell.Style.ForeColor = first.ForeColor
            headerCell.Style.Font = first.Font
        Next c
    End Sub

    ''' <summary>The sheet's active cell becomes the grid's current cell, its selection the grid's.</summary>
    Private Sub ShowSelection(ByVal sheet As SheetView)
        ' Mono's grid cannot take a current cell before it has a window; GridReady shows it then.
        If Not _gridReady Then Exit Sub
        Dim inGrid = Function(r As Integer, c As Integer) r >= 0 AndAlso r < Grid.RowCount AndAlso c >= 0 AndAlso c < Grid.ColumnCount
        If inGrid(sheet.ActiveRowIndex, sheet.ActiveColumnIndex) Then
            Grid.CurrentCell = Grid.Rows(sheet.ActiveRowIndex).Cells(sheet.ActiveColumnIndex)
        End If
        Dim sel As Model.SelectionModel = sheet.Selection
        If sel.AnchorRow = sel.LeadRow AndAlso sel.AnchorColumn = sel.LeadColumn AndAlso
                sel.AnchorRow = sheet.ActiveRowIndex AndAlso sel.AnchorColumn = sheet.ActiveColumnIndex Then Exit Sub
        Grid.ClearSelection()
        For r As Integer = Math.Min(sel.AnchorRow, sel.LeadRow) To Math.Max(sel.AnchorRow, sel.LeadRow)
            For c As Integer = Math.Min(sel.AnchorColumn, sel.LeadColumn) To Math.Max(sel.AnchorColumn, sel.LeadColumn)
                If inGrid(r, c) Then Grid.Rows(r).Cells(c).Selected = True
            Next c
        Next r
    End Sub
#End Region

#Region "The grid's events"
    ''' <summary>Once the grid has its window (and has picked its own first cell), the sheet's active cell is shown.</summary>
    Private Sub Grid_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.HandleCreated
        Grid.BeginInvoke(New MethodInvoker(AddressOf GridReady))
    End Sub

    Private Sub GridReady()
        _gridReady = True
        If ActiveSheet IsNot Nothing Then SelectionChanged(ActiveSheet)
    End Sub

    Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.CurrentCellChanged
        If _syncing OrElse Not _gridReady OrElse ActiveSheet Is Nothing OrElse Grid.CurrentCell Is Nothing Then Exit Sub
        ActiveSheet.SetActiveFromGrid(Grid.CurrentCell.RowIndex, Grid.CurrentCell.ColumnIndex, Grid.SelectedCells.Count <= 1)
    End Sub

    ''' <summary>A range the user selects: top-left is the anchor, bottom-right the lead.</summary>
    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.SelectionChanged
        If _syncing OrElse Not _gridReady OrElse ActiveSheet Is Nothing OrElse Grid.SelectedCells.Count = 0 Then Exit Sub
        Dim r1 As Integer = Integer.MaxValue, c1 As Integer = Integer.MaxValue
        Dim r2 As Integer = -1, c2 As Integer = -1
        For Each cell As DataGridViewCell In Grid.SelectedCells
            r1 = Math.Min(r1, cell.RowIndex)
            c1 = Math.Min(c1, cell.ColumnIndex)
            r2 = Math.Max(r2, cell.RowIndex)
            c2 = Math.Max(c2, cell.ColumnIndex)
        Next cell
        ActiveSheet.SetSelectionFromGrid(r1, c1, r2, c2)
    End Sub

    Private Sub Grid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles Grid.CellBeginEdit
        If ActiveSheet Is Nothing OrElse ActiveSheet.Cells(e.RowIndex, e.ColumnIndex).IsReadOnly Then e.Cancel = True
    End Sub

    ''' <summary>The edited text goes into the sheet; Change follows when it differs.</summary>
    Private Sub Grid_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        If ActiveSheet Is Nothing Then Exit Sub
        Dim value As Object = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        Dim text As String = If(value Is Nothing, "", value.ToString())
        Dim cell As Cell = ActiveSheet.Cells(e.RowIndex, e.ColumnIndex)
        If cell.Text = text Then Exit Sub
        cell.Text = text
        RaiseEvent Change(Me, New SheetViewEventArgs())
    End Sub

    ''' <summary>Colours, font, alignment and number format come from the sheet's cell.</summary>
    Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles Grid.CellFormatting
        If ActiveSheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim cell As Cell = ActiveSheet.Cells(e.RowIndex, e.ColumnIndex)
        If Not cell.BackColor.IsEmpty Then e.CellStyle.BackColor = cell.BackColor
        If Not cell.ForeColor.IsEmpty Then e.CellStyle.ForeColor = cell.ForeColor
        If cell.Font IsNot Nothing Then e.CellStyle.Font = cell.Font
        If cell.HorizontalAlignment = CellHorizontalAlignment.Right Then e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Dim number As CellType.NumberCellType = TryCast(cell.CellType, CellType.NumberCellType)
        Dim d As Double
        If number IsNot Nothing AndAlso Double.TryParse(cell.Text, d) Then
            e.Value = d.ToString("F" & Math.Max(0, number.DecimalPlaces))
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>Row headers show the row number, centred, without the grid's current-row arrow.</summary>
    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting
        If e.ColumnIndex <> -1 OrElse e.RowIndex < 0 Then Exit Sub
        e.PaintBackground(e.ClipBounds, False)
        TextRenderer.DrawText(e.Graphics, CStr(e.RowIndex + 1), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        e.Handled = True
    End Sub
#End Region

#Region "Keys and focus"
    ''' <summary>Keystrokes found in the input maps run their action; the rest go to the grid.</summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim action As SpreadActions
        Dim map As InputMap = If(Grid.IsCurrentCellInEditMode, _editingMap, _focusedMap)
        If ActiveSheet IsNot Nothing AndAlso map.TryGet(keyData, action) Then
            DoAction(action, keyData)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DoAction(ByVal action As SpreadActions, ByVal keyData As Keys)
        Select Case action
            Case SpreadActions.MoveToNextCell, SpreadActions.MoveToNextColumnWrap
                MoveActiveCell(1)
            Case SpreadActions.MoveToPreviousCell, SpreadActions.MoveToPreviousColumnWrap
                MoveActiveCell(-1)
            Case SpreadActions.EndEdit
                Grid.EndEdit()
                ' Then the keystroke moves on as it does outside an edit (Enter: to the next cell).
                Dim after As SpreadActions
                If _focusedMap.TryGet(keyData, after) AndAlso after <> SpreadActions.EndEdit AndAlso after <> SpreadActions.StartEditKey Then
                    DoAction(after, keyData)
                End If
            Case SpreadActions.StartEditKey
                If Not Grid.IsCurrentCellInEditMode Then Grid.BeginEdit(True)
                ' Ctrl+V pastes the clipboard into the editor instead of into the sheet.
                Dim editor As TextBoxBase = TryCast(Grid.EditingControl, TextBoxBase)
                If editor IsNot Nothing AndAlso keyData = (Keys.Control Or Keys.V) Then editor.Paste()
            Case SpreadActions.ClipboardPasteValues
                PasteValues()
        End Select
    End Sub

    ''' <summary>Steps through the cells row by row, passing over those that cannot take the focus.</summary>
    Private Sub MoveActiveCell(ByVal stepBy As Integer)
        Dim sheet As SheetView = ActiveSheet
        Dim cols As Integer = sheet.ColumnCount
        Dim total As Integer = sheet.RowCount * cols
        Dim pos As Integer = sheet.ActiveRowIndex * cols + sheet.ActiveColumnIndex
        For i As Integer = 1 To total
            pos += stepBy
            If pos < 0 OrElse pos >= total Then Exit Sub
            If sheet.Cells(pos \ cols, pos Mod cols).CanFocus Then
                sheet.SetActiveCell(pos \ cols, pos Mod cols)
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>Clipboard text (tab between cells, CRLF between rows) into the cells from the active one.</summary>
    Private Sub PasteValues()
        If Not Clipboard.ContainsText() Then Exit Sub
        Dim sheet As SheetView = ActiveSheet
        Dim lines() As String = Clipboard.GetText().Replace(vbCrLf, vbLf).TrimEnd(ControlChars.Lf).Split(ControlChars.Lf)
        For i As Integer = 0 To lines.Length - 1
            Dim fields() As String = lines(i).Split(ControlChars.Tab)
            For j As Integer = 0 To fields.Length - 1
                Dim cell As Cell = sheet.Cells(sheet.ActiveRowIndex + i, sheet.ActiveColumnIndex + j)
                If Not cell.IsReadOnly Then cell.Text = fields(j)
            Next j
        Next i
        RaiseEvent Change(Me, New SheetViewEventArgs())
    End Sub

    ''' <summary>Focus given to the spread goes to its grid.</summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Grid.Focus()
    End Sub

    ''' <summary>The spread's context menu opens on its grid.</summary>
    Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
        MyBase.OnContextMenuStripChanged(e)
        Grid.ContextMenuStrip = ContextMenuStrip
    End Sub
#End Region

    ''' <summary>The grid; a right click inside the selection keeps the selection for the context menu.</summary>
    Private Class SpreadGrid
        Inherits DataGridView

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then
                Dim hit As HitTestInfo = HitTest(e.X, e.Y)
                If hit.RowIndex >= 0 AndAlso hit.ColumnIndex >= 0 AndAlso Rows(hit.RowIndex).Cells(hit.ColumnIndex).Selected Then Exit Sub
            End If
            MyBase.OnMouseDown(e)
        End Sub
    End Class
End Class

''' <summary>The spread's sheets; the first one added is shown.</summary>
Public Class SheetViewCollection
    Private ReadOnly _spread As FpSpread
    Private ReadOnly _list As New List(Of SheetView)

    Friend Sub New(ByVal spread As FpSpread)
        _spread = spread
    End Sub

    Public Sub Add(ByVal sheet As SheetView)
        sheet.Owner = _spread
        _list.Add(sheet)
        _spread.SheetChanged(sheet)
    End Sub

    Friend Function First() As SheetView
        If _list.Count = 0 Then Return Nothing
        Return _list(0)
    End Function
End Class

''' <summary>The arguments of FpSpread.Change.</summary>
Public Class SheetViewEventArgs
    Inherits EventArgs
End Class
