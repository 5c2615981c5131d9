' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.

Namespace Model

    ''' <summary>
    ''' The sheet's selected range: anchor is where it starts, lead where it ends. When nothing
    ''' wider than one cell is selected, both are the active cell. A range the user selects in
    ''' the grid is given top-left as anchor and bottom-right as lead.
    ''' </summary>
    Public Class SelectionModel
        Private _anchorRow, _anchorColumn, _leadRow, _leadColumn As Integer

        Public ReadOnly Property AnchorRow As Integer
            Get
                Return _anchorRow
            End Get
        End Property

        Public ReadOnly Property AnchorColumn As Integer
            Get
                Return _anchorColumn
            End Get
        End Property

        Public ReadOnly Property LeadRow As Integer
            Get
                Return _leadRow
            End Get
        End Property

        Public ReadOnly Property LeadColumn As Integer
            Get
                Return _leadColumn
            End Get
        End Property

        Friend Sub SetRange(ByVal anchorRow As Integer, ByVal anchorColumn As Integer, ByVal leadRow As Integer, ByVal leadColumn As Integer)
            _anchorRow = anchorRow
            _anchorColumn = anchorColumn
            _leadRow = leadRow
            _leadColumn = leadColumn
        End Sub
    End Class

End Namespace
