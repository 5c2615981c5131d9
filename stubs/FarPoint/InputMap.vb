' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.
' Key maps: which action a keystroke runs in the spread (see FpSpread.ProcessCmdKey).

''' <summary>Actions a keystroke can be mapped to.</summary>
Public Enum SpreadActions
    MoveToNextCell              ' next cell in the row, wrapping to the next row
    MoveToPreviousCell          ' previous cell, wrapping to the previous row
    EndEdit                     ' ends the edit and keeps the text
    StartEditKey                ' starts an edit; Ctrl+V then pastes into the editor
    MoveToNextColumnWrap        ' as MoveToNextCell
    MoveToPreviousColumnWrap    ' as MoveToPreviousCell
    ClipboardPasteValues        ' clipboard text (tab / CRLF) into the cells from the active one
End Enum

''' <summary>WhenFocused: the grid has the focus; WhenAncestorOfFocused: a cell is being edited.</summary>
Public Enum InputMapMode
    WhenFocused
    WhenAncestorOfFocused
End Enum

''' <summary>A key with its modifiers (Keys.None, Keys.Shift, Keys.Control ...).</summary>
Public Class Keystroke
    Friend ReadOnly KeyData As Keys

    Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys)
        KeyData = keyCode Or modifiers
    End Sub
End Class

''' <summary>Keystroke → action table.</summary>
Public Class InputMap
    Private ReadOnly _actions As New Dictionary(Of Keys, SpreadActions)

    Public Sub Put(ByVal key As Keystroke, ByVal action As SpreadActions)
        _actions(key.KeyData) = action
    End Sub

    Friend Function TryGet(ByVal keyData As Keys, ByRef action As SpreadActions) As Boolean
        Return _actions.TryGetValue(keyData, action)
    End Function
End Class
